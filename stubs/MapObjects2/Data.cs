// Stand-in for the MapObjects 2 ActiveX control (mo20.ocx): the data objects - DataConnection
// (a folder of shapefiles), GeoDataset (one shapefile read with NetTopologySuite.IO.Esri.Shapefile:
// geometries, and attributes in a System.Data DataTable), MapLayer with its searches, Layers,
// Recordset, Fields and Field.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using NetTopologySuite.Geometries;
using NetTopologySuite.IO.Esri;
using NetTopologySuite.IO.Esri.Shapefiles.Readers;

namespace MapObjects2.StandIn
{
    public class MoDataConnection : MoObject, DataConnection
    {
        string database;

        /// <summary>The folder of the shapefiles; "\" is taken as "/".</summary>
        public string Database { get => database; set => database = value?.Replace('\\', '/'); }
        public bool Connect() => Directory.Exists(database);

        /// <summary>The shapefile of that name (letter case ignored) in the folder, or null.</summary>
        public GeoDataset FindGeoDataset(string name)
        {
            string file = Directory.GetFiles(database, "*.shp")
                .FirstOrDefault(f => string.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase));
            return file == null ? null : new MoGeoDataset(file);
        }

        public void Disconnect() => throw No;
        public GeoDataset AddGeoDataset(string name, ShapeTypeConstants shapeType, TableDesc tableDesc, object hasZ, object hasMeasure) => throw No;
        public bool DeleteGeoDataset(string name) => throw No;
        public object FindCoordinateSystem(string name) => throw No;
        public void ClearConnectError() => throw No;
        public object FindArcInfoCoordinateSystem(string name) => throw No;
    }

    public class MoGeoDataset : MoObject, GeoDataset
    {
        const string RowColumn = "\u0001row";
        internal readonly string Name;
        internal readonly List<Geometry> Shapes = new List<Geometry>();
        internal readonly DataTable Table = new DataTable();
        internal readonly Envelope Envelope = new Envelope();

        internal MoGeoDataset(string file)
        {
            Name = Path.GetFileNameWithoutExtension(file);
            var rows = new List<object[]>();
            string[] names;
            using (var reader = Shapefile.OpenRead(file, new ShapefileReaderOptions { Encoding = Encoding.UTF8 }))
            {
                names = reader.Fields.Select(f => f.Name).ToArray();
                while (reader.Read())
                {
                    var g = reader.Geometry;
                    if (g != null && !g.IsEmpty) Envelope.ExpandToInclude(g.EnvelopeInternal);
                    Shapes.Add(g);
                    rows.Add(reader.Fields.Select(f => f.Value).Append(rows.Count).ToArray());
                }
            }
            // Each column takes the type of its first value, so the where-clauses compare as the data is.
            for (int c = 0; c < names.Length; c++)
                Table.Columns.Add(names[c], rows.Select(r => r[c]).FirstOrDefault(v => v != null)?.GetType() ?? typeof(string));
            Table.Columns.Add(RowColumn, typeof(int));
            foreach (var r in rows) Table.Rows.Add(r.Select(v => v ?? DBNull.Value).ToArray());
        }

        /// <summary>The index of a field (letter case ignored), or -1.</summary>
        internal int Column(string name) => Table.Columns.IndexOf(name);

        /// <summary>
        /// The records a where-clause selects, through DataTable.Select; a trailing "order by f" is
        /// the sort. An empty clause selects every record.
        /// </summary>
        internal IEnumerable<int> Select(string expression)
        {
            if (string.IsNullOrWhiteSpace(expression)) return Enumerable.Range(0, Shapes.Count);
            var m = Regex.Match(expression, @"^(.*?)\s*\border\s+by\s+(.+)$", RegexOptions.IgnoreCase | RegexOptions.Singleline);
            var found = m.Success ? Table.Select(m.Groups[1].Value, m.Groups[2].Value) : Table.Select(expression);
            return found.Select(r => (int)r[RowColumn]);
        }
    }

    public class MoMapLayer : MoObject, MapLayer
    {
        internal MoGeoDataset Data;
        internal MoValueMapRenderer Values;
        MoSymbol symbol = new MoSymbol();

        internal string Name => Data?.Name;

        public GeoDataset GeoDataset { get => Data; set => Data = Own<MoGeoDataset>(value); }
        public Symbol Symbol { get => symbol; set => symbol = Own<MoSymbol>(value); }
        internal MoSymbol Sym => symbol;
        public Recordset Records => new MoRecordset(Data, Data.Select(null));
        public object Renderer { get => Values; set => Values = Own<MoValueMapRenderer>(value); }
        public bool Visible { get; set; } = true;
        public Rectangle Extent { get => new MoRectangle(Data.Envelope); set => throw No; }

        public Recordset SearchExpression(string expression) => new MoRecordset(Data, Data.Select(expression));

        /// <summary>
        /// The records whose shape the given point, rectangle or polygon touches (moPointInPolygon,
        /// moEdgeTouchOrAreaIntersect) and that the where-clause, if any, selects.
        /// </summary>
        public Recordset SearchShape(object shape, SearchMethodConstants searchMethod, string expression)
        {
            if (searchMethod != SearchMethodConstants.moPointInPolygon && searchMethod != SearchMethodConstants.moEdgeTouchOrAreaIntersect)
                throw No;
            var q = MoPolygon.Of(shape);
            return new MoRecordset(Data, Data.Select(expression).Where(i =>
                Data.Shapes[i] != null && Data.Shapes[i].EnvelopeInternal.Intersects(q.EnvelopeInternal) && Data.Shapes[i].Intersects(q)));
        }

        public bool AddRelate(string toField, Table table, string fromField, object checkFields) => throw No;
        public void RemoveRelates() => throw No;
        public Recordset SearchByDistance(object shape, double distance, string expression) => throw No;
        public bool BuildIndex(bool force) => throw No;
    }

    /// <summary>The map's layers: index 0 is the top layer, drawn last; Add puts a layer on top.</summary>
    public class MoLayers : MoObject, Layers
    {
        internal readonly List<MoMapLayer> List = new List<MoMapLayer>();
        internal event Action Changed;

        /// <summary>A layer by its name (its GeoDataset's, letter case ignored) or by its index.</summary>
        public object Item(object index) => index is string name
            ? List.Find(l => string.Equals(l.Name, name, StringComparison.OrdinalIgnoreCase))
            : List[Convert.ToInt32(index)];

        public object _Item(object item) => Item(item);

        public bool Add(object layer)
        {
            List.Insert(0, Own<MoMapLayer>(layer));
            Changed?.Invoke();
            return true;
        }

        public void Remove(short index) => throw No;
        public void Clear() => throw No;
        public void MoveTo(short fromIndex, short toIndex) => throw No;
        public void MoveToTop(short index) => throw No;
        public void MoveToBottom(short index) => throw No;
    }

    public class MoRecordset : MoObject, Recordset
    {
        readonly MoGeoDataset data;
        readonly int[] rows;
        int position;

        internal MoRecordset(MoGeoDataset data, IEnumerable<int> rows) { this.data = data; this.rows = rows.ToArray(); }

        public bool EOF => position >= rows.Length;
        public int Count => rows.Length;
        public Fields Fields => new MoFields(data, EOF ? -1 : rows[position]);
        public void MoveNext() { if (!EOF) position++; }

        public void MoveFirst() => throw No;
        public void MovePrevious() => throw No;
        public Statistics CalculateStatistics(string fieldName) => throw No;
        public void Delete() => throw No;
        public void Edit() => throw No;
        public void AddNew() => throw No;
        public void Update() => throw No;
        public void CancelUpdate() => throw No;
        public void StopEditing() => throw No;
        public GeoDataset Export(string outName, object outCoordSys) => throw No;
        public void StartTransaction() => throw No;
        public void RollbackTransaction() => throw No;
        public void CommitTransaction() => throw No;
    }

    /// <summary>The fields of one record.</summary>
    public class MoFields : MoObject, Fields
    {
        readonly MoGeoDataset data;
        readonly int row;

        internal MoFields(MoGeoDataset data, int row) { this.data = data; this.row = row; }

        /// <summary>A field by name, letter case ignored: "shape" is the geometry; an unknown name gives null.</summary>
        public Field Item(object item)
        {
            string name = Convert.ToString(item);
            if (string.Equals(name, "shape", StringComparison.OrdinalIgnoreCase))
                return new MoField(row < 0 || data.Shapes[row] == null ? null : new MoPolygon(data.Shapes[row]));
            int c = data.Column(name);
            if (c < 0) return null;
            var v = row < 0 ? null : data.Table.Rows[row][c];
            return new MoField(v is DBNull ? null : v);
        }

        public Field _Item(object item) => Item(item);
    }

    public class MoField : MoObject, Field
    {
        readonly object value;
        internal MoField(object value) { this.value = value; }

        public object Value { get => value; set => throw No; }
        public string ValueAsString { get => value is MoObject ? "" : Convert.ToString(value, CultureInfo.InvariantCulture) ?? ""; set => throw No; }
    }
}
