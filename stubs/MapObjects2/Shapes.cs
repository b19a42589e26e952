// Stand-in for the MapObjects 2 ActiveX control (mo20.ocx): the shape and symbol objects -
// Rectangle, Point, Polygon (over a NetTopologySuite geometry), Strings, Symbol, TextSymbol and
// ValueMapRenderer. Colours are OLE colours (0x00BBGGRR).
using System;
using System.Collections.Generic;
using NetTopologySuite.Geometries;

namespace MapObjects2.StandIn
{
    public class MoRectangle : MoObject, Rectangle
    {
        public MoRectangle() { }
        internal MoRectangle(double left, double top, double right, double bottom) { Left = left; Top = top; Right = right; Bottom = bottom; }
        internal MoRectangle(Envelope e) : this(e.MinX, e.MaxY, e.MaxX, e.MinY) { }
        internal Envelope Envelope => new Envelope(Left, Right, Bottom, Top);

        public double Left { get; set; }
        public double Top { get; set; }
        public double Right { get; set; }
        public double Bottom { get; set; }
        public double Width { get => Right - Left; set => Right = Left + value; }
        public double Height { get => Top - Bottom; set => Top = Bottom + value; }
        public Point Center => new MoPoint((Left + Right) / 2, (Top + Bottom) / 2);

        /// <summary>Scales the rectangle about its centre.</summary>
        public void ScaleRectangle(double scaleFactor)
        {
            double cx = (Left + Right) / 2, cy = (Top + Bottom) / 2, w = Width * scaleFactor / 2, h = Height * scaleFactor / 2;
            Left = cx - w; Right = cx + w; Top = cy + h; Bottom = cy - h;
        }

        public void Offset(double deltaX, double deltaY) { Left += deltaX; Right += deltaX; Top += deltaY; Bottom += deltaY; }
        public bool Intersects(Rectangle rectangle) => Envelope.Intersects(Own<MoRectangle>(rectangle).Envelope);

        /// <summary>
        /// Inset, IsPointIn and the shape operations below throw in this stub, where the MapObjects
        /// 2 Rectangle carries them out.
        /// </summary>
        public void Inset(double deltaX, double deltaY) => throw No;
        public bool IsPointIn(Point point) => throw No;
        public double DistanceTo(object shape) => throw No;
        public Points GetCrossings(object shape) => throw No;
        public object Difference(object anotherShape, object extent) => throw No;
        public object Intersect(object anotherShape, object extent) => throw No;
        public object Xor(object anotherShape, object extent) => throw No;
        public object Union(object anotherShape, object extent) => throw No;
        public object Buffer(double distance, object extent) => throw No;
    }

    public class MoPoint : MoObject, Point
    {
        public MoPoint() { }
        internal MoPoint(double x, double y) { X = x; Y = y; }

        public double X { get; set; }
        public double Y { get; set; }

        /// <summary>
        /// Distance, crossing and overlay calls throw in this stub, where the MapObjects 2 Point
        /// computes them.
        /// </summary>
        public double DistanceTo(object shape) => throw No;
        public double DistanceToSegment(Point point1, Point point2) => throw No;
        public Points GetCrossings(object shape) => throw No;
        public object Union(object anotherShape, object extent) => throw No;
        public object Xor(object anotherShape, object extent) => throw No;
        public object Difference(object anotherShape, object extent) => throw No;
        public object Intersect(object anotherShape, object extent) => throw No;
        public object Buffer(double distance, object extent) => throw No;
    }

    /// <summary>A shape of a layer: the value of its "shape" field.</summary>
    public class MoPolygon : MoObject, Polygon
    {
        internal readonly Geometry Geometry;
        internal MoPolygon(Geometry geometry) { Geometry = geometry; }

        public Point Centroid { get { var c = Geometry.Centroid; return new MoPoint(c.X, c.Y); } }
        public Rectangle Extent => new MoRectangle(Geometry.EnvelopeInternal);

        /// <summary>
        /// IsPointIn, Offset and the shape operations below throw in this stub, where the
        /// MapObjects 2 Polygon carries them out.
        /// </summary>
        public bool IsPointIn(Point point) => throw No;
        public void Offset(double deltaX, double deltaY) => throw No;
        public double DistanceTo(object shape) => throw No;
        public Points GetCrossings(object shape) => throw No;
        public object Union(object anotherShape, object extent) => throw No;
        public object Xor(object anotherShape, object extent) => throw No;
        public object Difference(object anotherShape, object extent) => throw No;
        public object Intersect(object anotherShape, object extent) => throw No;
        public object Buffer(double distance, object extent) => throw No;

        static readonly GeometryFactory factory = new GeometryFactory();

        /// <summary>The geometry of a Point, Rectangle or Polygon stand-in (or its COM wrapper).</summary>
        internal static Geometry Of(object shape)
        {
            switch (Own<MoObject>(shape))
            {
                case MoPoint p: return factory.CreatePoint(new Coordinate(p.X, p.Y));
                case MoRectangle r: return factory.ToGeometry(r.Envelope);
                case MoPolygon g: return g.Geometry;
                default: throw No;
            }
        }
    }

    public class MoStrings : MoObject, Strings
    {
        readonly List<string> list = new List<string>();

        public int Count => list.Count;
        public string Item(object item) => list[Convert.ToInt32(item)];
        public string _Item(object item) => Item(item);
        public bool Add(string @string) { list.Add(@string); return true; }
        public void Clear() => list.Clear();

        /// <summary>
        /// Find and every PopulateWith call throw in this stub, where MapObjects 2 searches the
        /// list or fills it with the named coordinate-system items.
        /// </summary>
        public int Find(string itemName, object startPos) => throw No;
        public void PopulateWithUnits() => throw No;
        public void PopulateWithSpheroids() => throw No;
        public void PopulateWithDatums() => throw No;
        public void PopulateWithMeridians() => throw No;
        public void PopulateWithProjections() => throw No;
        public void PopulateWithProjectedCoordSys() => throw No;
        public void PopulateWithGeographicCoordSys() => throw No;
        public void PopulateWithGeoTransformations() => throw No;
        public void PopulateWithParameters(ProjectionConstants projection) => throw No;
    }

    /// <summary>How shapes are drawn: Style is a FillStyleConstants value for polygons and a
    /// LineStyleConstants value for lines; Size is the line (or outline) width in pixels.</summary>
    public class MoSymbol : MoObject, Symbol
    {
        public short Size { get; set; } = 1;
        public uint Color { get; set; } = 0xC0C0C0;
        public short Style { get; set; }
        public bool Outline { get; set; } = true;
        public uint OutlineColor { get; set; }
    }

    /// <summary>Text that DrawText draws: Height is in map units.</summary>
    public class MoTextSymbol : MoObject, TextSymbol
    {
        public uint Color { get; set; }
        public double Height { get; set; }
    }

    /// <summary>
    /// Draws each shape with the symbol of the value its Field holds; shapes whose value is not
    /// listed are not drawn. VB sets it late bound: `.Value(i) = s` goes through the indexer of the
    /// object Value returns, `.Symbol(i).Color = c` through the method Symbol.
    /// </summary>
    public class MoValueMapRenderer : MoObject, ValueMapRenderer
    {
        internal string[] Values = new string[0];
        internal MoSymbol[] Symbols = new MoSymbol[0];

        public string Field { get; set; }

        public int ValueCount
        {
            get => Values.Length;
            set
            {
                int n = Values.Length;
                Array.Resize(ref Values, value);
                Array.Resize(ref Symbols, value);
                for (int i = n; i < value; i++) Symbols[i] = new MoSymbol();
            }
        }

        public ValueList Value => new ValueList(this);
        public Symbol Symbol(int index) => Symbols[index];
        Symbol IMoValueMapRenderer.get_Symbol(short index) => Symbols[index];

        public sealed class ValueList
        {
            readonly MoValueMapRenderer owner;
            internal ValueList(MoValueMapRenderer owner) { this.owner = owner; }
            public string this[int index] { get => owner.Values[index]; set => owner.Values[index] = value; }
        }
    }
}
