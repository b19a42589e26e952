// Stand-in for the MapObjects 2 ActiveX control (mo20.ocx): the Map control object behind AxMap. It
// draws the visible layers with GDI+ into a back buffer (highest index first) and raises
// _DMapEvents to the sink AxHost connects, layer-draw events carrying the hDC of the surface being
// drawn; it keeps Extent (fitted to the window's shape) and FullExtent, converts points and
// distances, and does Pan and TrackRectangle (modal mouse drags), FlashShape, DrawText and
// OutputMap(hDC). Map units grow east and north; pixels grow right and down.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using NetTopologySuite.Geometries;
using NetTopologySuite.Geometries.Utilities;

namespace MapObjects2.StandIn
{
    public class MoMap : MoObject, Map
    {
        readonly MoLayers layers = new MoLayers();
        MoRectangle asked;          // the extent set; null: the full extent
        Control host;
        Size? output;               // while OutputMap draws: the size of its surface
        _DMapEvents sink;
        Bitmap buffer;
        bool dirty = true, drawing, tracking, released;
        IntPtr surface;             // the hDC of the surface being drawn, during the layer-draw events
        Geometry flash;
        Size panBy;
        System.Drawing.Rectangle? band;
        MousePointerConstants pointer = MousePointerConstants.moDefault;

        public MoMap() { layers.Changed += Invalidate; }

        /// <summary>AxHost hands its control here: paint, resize, mouse and key input come from it.</summary>
        internal void Attach(Control control)
        {
            host = control;
            host.Paint += (s, e) => Paint(e.Graphics);
            host.Resize += (s, e) => Invalidate();
            host.MouseDown += (s, e) => { host.Focus(); sink?.MouseDown(Button(e), Shift(Control.ModifierKeys), e.X, e.Y); };
            host.MouseMove += (s, e) => { if (tracking) return; sink?.MouseMove(Button(e), Shift(Control.ModifierKeys), e.X, e.Y); };
            host.MouseUp += (s, e) => { if (tracking) released = true; else sink?.MouseUp(Button(e), Shift(Control.ModifierKeys), e.X, e.Y); };
            host.KeyDown += (s, e) => sink?.KeyDown((short)e.KeyCode, Shift(e.Modifiers));
            host.KeyPress += (s, e) => sink?.KeyPress((short)e.KeyChar);
            host.Click += (s, e) => sink?.Click();
            host.DoubleClick += (s, e) => sink?.DblClick();
        }

        internal void Advise(_DMapEvents events) => sink = events;
        internal void Unadvise(_DMapEvents events) { if (sink == events) sink = null; }

        static short Button(MouseEventArgs e) =>
            (short)((e.Button & MouseButtons.Left) != 0 ? 1 : (e.Button & MouseButtons.Right) != 0 ? 2 : (e.Button & MouseButtons.Middle) != 0 ? 4 : 0);

        static short Shift(Keys k) =>
            (short)(((k & Keys.Shift) != 0 ? 1 : 0) | ((k & Keys.Control) != 0 ? 2 : 0) | ((k & Keys.Alt) != 0 ? 4 : 0));

        static Color Ole(uint c) => Color.FromArgb((int)(c & 0xFF), (int)(c >> 8 & 0xFF), (int)(c >> 16 & 0xFF));

        bool Shown => host != null && host.IsHandleCreated && host.Visible;

        // ---- extent and coordinates -----------------------------------------------------------

        Size Surface => output ?? host?.ClientSize ?? Size.Empty;

        Envelope Full()
        {
            var e = new Envelope();
            foreach (var l in layers.List) if (l.Data != null) e.ExpandToInclude(l.Data.Envelope);
            return e.IsNull ? new Envelope(0, 1, 0, 1) : e;
        }

        /// <summary>The extent asked for, widened about its centre to the shape of the surface.</summary>
        MoRectangle View()
        {
            var e = asked?.Envelope ?? Full();
            Size s = Surface;
            if (s.Width <= 0 || s.Height <= 0 || e.Width <= 0 || e.Height <= 0) return new MoRectangle(e);
            double u = Math.Max(e.Width / s.Width, e.Height / s.Height), w = u * s.Width / 2, h = u * s.Height / 2;
            return new MoRectangle(e.Centre.X - w, e.Centre.Y + h, e.Centre.X + w, e.Centre.Y - h);
        }

        /// <summary>Map units per pixel, and the map point at pixel (0, 0).</summary>
        void Transform(out double unit, out double left, out double top)
        {
            var v = View();
            unit = Surface.Width > 0 ? v.Width / Surface.Width : 1;
            left = v.Left;
            top = v.Top;
        }

        public Layers Layers { get => layers; set => throw No; }
        public Layers _Layers { get => layers; set => throw No; }
        public Rectangle Extent { get => View(); set { var r = Own<MoRectangle>(value); asked = new MoRectangle(r.Left, r.Top, r.Right, r.Bottom); Invalidate(); } }
        public Rectangle FullExtent { get => new MoRectangle(Full()); set => throw No; }
        /// <summary>
        /// MinWidth is only stored in this stub. Nothing here reads it, so Extent and Pan are not
        /// kept from going narrower than it, as they are in the real Map control.
        /// </summary>
        public double MinWidth { get; set; }
        public uint BackColor { get; set; } = 0xFFFFFF;
        /// <summary>
        /// Enabled is only stored in this stub. Mouse and key input still reaches the event sink
        /// when it is false, whereas a disabled ActiveX control gets no input.
        /// </summary>
        public bool Enabled { get; set; } = true;

        public MousePointerConstants MousePointer
        {
            get => pointer;
            set
            {
                pointer = value;
                if (host == null) return;
                switch (value)
                {
                    case MousePointerConstants.moCross: case MousePointerConstants.moZoom:
                    case MousePointerConstants.moZoomIn: case MousePointerConstants.moZoomOut: host.Cursor = Cursors.Cross; break;
                    case MousePointerConstants.moPan: case MousePointerConstants.moPanning: case MousePointerConstants.moSizeAll: host.Cursor = Cursors.SizeAll; break;
                    case MousePointerConstants.moHourglass: case MousePointerConstants.moArrowHourglass: host.Cursor = Cursors.WaitCursor; break;
                    case MousePointerConstants.moIBeam: host.Cursor = Cursors.IBeam; break;
                    case MousePointerConstants.moHotLink: host.Cursor = Cursors.Hand; break;
                    default: host.Cursor = Cursors.Default; break;
                }
            }
        }

        public Point ToMapPoint(float x, float y)
        {
            Transform(out var u, out var l, out var t);
            return new MoPoint(l + x * u, t - y * u);
        }

        public void FromMapPoint(Point point, ref float x, ref float y)
        {
            Transform(out var u, out var l, out var t);
            x = (float)((point.X - l) / u);
            y = (float)((t - point.Y) / u);
        }

        public double ToMapDistance(float distance) { Transform(out var u, out _, out _); return distance * u; }
        public float FromMapDistance(double distance) { Transform(out var u, out _, out _); return (float)(distance / u); }

        // ---- drawing --------------------------------------------------------------------------

        void Invalidate() { dirty = true; if (host != null && host.IsHandleCreated) host.Invalidate(); }

        /// <summary>Draws the map again now.</summary>
        public void Refresh()
        {
            Invalidate();
            if (Shown) host.Update();
        }

        void Paint(Graphics screen)
        {
            Size s = host.ClientSize;
            if (s.Width <= 0 || s.Height <= 0) return;
            if ((dirty || buffer?.Size != s) && !drawing)
            {
                buffer?.Dispose();
                buffer = new Bitmap(s.Width, s.Height);
                dirty = false;
                using (var g = Graphics.FromImage(buffer)) Draw(g);
            }
            if (buffer == null) return;
            if (panBy != Size.Empty) screen.Clear(Ole(BackColor));
            screen.DrawImage(buffer, panBy.Width, panBy.Height);
            if (flash != null)
                using (var b = new SolidBrush(Color.FromArgb(150, 255, 255, 0)))
                using (var p = Path(flash)) { screen.FillPath(b, p); screen.DrawPath(Pens.Black, p); }
            if (band != null)
                using (var p = new Pen(Color.Black) { DashStyle = DashStyle.Dash }) screen.DrawRectangle(p, band.Value);
        }

        /// <summary>
        /// Draws the layers from the highest index down to 0, each between BeforeLayerDraw and
        /// AfterLayerDraw, then raises the tracking-layer events.
        /// </summary>
        void Draw(Graphics g)
        {
            drawing = true;
            try
            {
                g.Clear(Ole(BackColor));
                g.SmoothingMode = SmoothingMode.AntiAlias;
                var view = View().Envelope;
                for (int i = layers.List.Count - 1; i >= 0; i--)
                {
                    var layer = layers.List[i];
                    short index = (short)i;
                    Raise(g, h => sink.BeforeLayerDraw(index, h));
                    if (layer.Visible) DrawLayer(g, layer, view);
                    Raise(g, h => sink.AfterLayerDraw(index, false, h));
                }
                Raise(g, h => sink.BeforeTrackingLayerDraw(h));
                Raise(g, h => sink.AfterTrackingLayerDraw(h));
            }
            finally { drawing = false; }
        }

        /// <summary>Raises an event with the hDC of g, released afterwards.</summary>
        void Raise(Graphics g, Action<int> raise)
        {
            if (sink == null) return;
            IntPtr outer = surface;
            surface = g.GetHdc();
            try { raise(unchecked((int)surface.ToInt64())); }
            finally { g.ReleaseHdc(surface); surface = outer; }
        }

        static readonly HatchStyle[] hatches =
        {
            HatchStyle.Horizontal, HatchStyle.Vertical, HatchStyle.BackwardDiagonal, HatchStyle.ForwardDiagonal,
            HatchStyle.Cross, HatchStyle.DiagonalCross, HatchStyle.Percent25, HatchStyle.Percent50, HatchStyle.Percent75,
        };

        void DrawLayer(Graphics g, MoMapLayer layer, Envelope view)
        {
            var data = layer.Data;
            if (data == null) return;
            var values = layer.Values;
            int field = values == null ? -1 : data.Column(values.Field);
            for (int i = 0; i < data.Shapes.Count; i++)
            {
                var shape = data.Shapes[i];
                if (shape == null || !shape.EnvelopeInternal.Intersects(view)) continue;
                var symbol = layer.Sym;
                if (values != null)
                {
                    int k = field < 0 ? -1 : Array.IndexOf(values.Values, Convert.ToString(data.Table.Rows[i][field]));
                    if (k < 0) continue;
                    symbol = values.Symbols[k];
                }
                DrawShape(g, shape, symbol);
            }
        }

        void DrawShape(Graphics g, Geometry shape, MoSymbol symbol)
        {
            var color = Ole(symbol.Color);
            if (shape is IPolygonal)
            {
                using (var path = Path(shape))
                {
                    if (symbol.Style == (short)FillStyleConstants.moSolidFill)
                        using (var b = new SolidBrush(color)) g.FillPath(b, path);
                    else if (symbol.Style >= 2 && symbol.Style - 2 < hatches.Length)
                        using (var b = new HatchBrush(hatches[symbol.Style - 2], color, Color.Transparent)) g.FillPath(b, path);
                    if (symbol.Outline)
                        using (var p = new Pen(Ole(symbol.OutlineColor), Math.Max(1, (int)symbol.Size))) g.DrawPath(p, path);
                }
            }
            else if (shape is ILineal)
            {
                using (var p = new Pen(color, Math.Max(1, (int)symbol.Size)) { DashStyle = (DashStyle)Math.Min(Math.Max((int)symbol.Style, 0), 4) })
                    foreach (LineString line in LinearComponentExtracter.GetLines(shape))
                        if (line.NumPoints > 1) g.DrawLines(p, Pixels(line.Coordinates));
            }
            else
            {
                float r = Math.Max(2, (int)symbol.Size) / 2f;
                using (var b = new SolidBrush(color))
                    foreach (var c in shape.Coordinates) { var p = Pixels(new[] { c })[0]; g.FillEllipse(b, p.X - r, p.Y - r, 2 * r, 2 * r); }
            }
        }

        PointF[] Pixels(Coordinate[] coordinates)
        {
            Transform(out var u, out var l, out var t);
            return coordinates.Select(c => new PointF((float)((c.X - l) / u), (float)((t - c.Y) / u))).ToArray();
        }

        /// <summary>The rings of a polygonal shape as a path in pixels (holes by the alternate rule).</summary>
        GraphicsPath Path(Geometry shape)
        {
            var path = new GraphicsPath(FillMode.Alternate);
            foreach (var ring in LinearComponentExtracter.GetLines(shape))
                if (ring.NumPoints > 2) path.AddPolygon(Pixels(ring.Coordinates));
            return path;
        }

        /// <summary>Draws text centred on a map point, onto the surface being drawn (in a layer-draw event).</summary>
        public void DrawText(string text, object shape, TextSymbol symbol)
        {
            if (surface == IntPtr.Zero || string.IsNullOrEmpty(text)) return;
            var at = MoPolygon.Of(shape).Centroid.Coordinate;
            var p = Pixels(new[] { at })[0];
            float size = Math.Max(1f, FromMapDistance(symbol.Height));
            using (var g = Graphics.FromHdc(surface))
            using (var font = new Font(FontFamily.GenericSansSerif, size, GraphicsUnit.Pixel))
            using (var b = new SolidBrush(Ole(symbol.Color)))
            using (var f = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
            {
                g.SmoothingMode = SmoothingMode.AntiAlias;
                g.DrawString(text, font, b, p, f);
            }
        }

        /// <summary>
        /// Draws the current extent onto a device context, fitted to its size, raising the
        /// layer-draw events with that hDC so what is drawn on the map is drawn there too.
        /// </summary>
        public void OutputMap(int hDC)
        {
            using (var g = Graphics.FromHdc(new IntPtr(hDC)))
            {
                var b = g.VisibleClipBounds;
                var keep = asked;
                asked = View();
                output = new Size((int)b.Width, (int)b.Height);
                try { Draw(g); }
                finally { asked = keep; output = null; }
            }
        }

        /// <summary>Flashes a shape on the screen n times.</summary>
        public void FlashShape(object shape, short nTimes)
        {
            var geometry = MoPolygon.Of(shape);
            if (!Shown) return;
            for (int i = 0; i < nTimes; i++)
            {
                flash = geometry; host.Refresh(); Thread.Sleep(120);
                flash = null; host.Refresh(); Thread.Sleep(80);
            }
        }

        // ---- modal mouse drags ----------------------------------------------------------------

        System.Drawing.Point Mouse => host.PointToClient(Control.MousePosition);

        /// <summary>Runs the messages until the mouse button is up, calling moved on the way.</summary>
        void Drag(Action moved)
        {
            tracking = true;
            released = false;
            try
            {
                while (!released && Control.MouseButtons != MouseButtons.None)
                {
                    Application.DoEvents();
                    moved();
                    Thread.Sleep(10);
                }
            }
            finally { tracking = false; }
        }

        /// <summary>Moves the view with the mouse while its button is down.</summary>
        public void Pan()
        {
            if (!Shown) return;
            var from = Mouse;
            Drag(() => { var m = Mouse; panBy = new Size(m.X - from.X, m.Y - from.Y); host.Invalidate(); });
            Transform(out var u, out _, out _);
            var v = View();
            v.Offset(-panBy.Width * u, panBy.Height * u);
            panBy = Size.Empty;
            asked = v;
            Refresh();
        }

        /// <summary>The rectangle dragged with the mouse, in map units.</summary>
        public Rectangle TrackRectangle()
        {
            var a = Shown ? Mouse : System.Drawing.Point.Empty;
            var b = a;
            if (Shown)
            {
                Drag(() =>
                {
                    b = Mouse;
                    band = System.Drawing.Rectangle.FromLTRB(Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Max(a.X, b.X), Math.Max(a.Y, b.Y));
                    host.Invalidate();
                });
                band = null;
                host.Invalidate();
            }
            Transform(out var u, out var l, out var t);
            return new MoRectangle(l + Math.Min(a.X, b.X) * u, t - Math.Min(a.Y, b.Y) * u, l + Math.Max(a.X, b.X) * u, t - Math.Max(a.Y, b.Y) * u);
        }

        // ---- members no DMap job calls ----------------------------------------------------------

        public short BorderStyle { get => throw No; set => throw No; }
        /// <summary>
        /// From here down, every property and method throws in this stub. The real Map control
        /// carries out members such as ScrollBars, TrackingLayer, RotationAngle, CenterAt,
        /// TrackCircle, TrackPolygon, PrintMap, ExportMap, CopyMap and RefreshLayer.
        /// </summary>
        public bool ScrollBars { get => throw No; set => throw No; }
        public int SecretIdentity { get => throw No; set => throw No; }
        public CancelActionConstants CancelAction { get => throw No; set => throw No; }
        public TrackingLayer TrackingLayer { get => throw No; set => throw No; }
        public int RefreshCount { get => throw No; set => throw No; }
        public int hWnd { get => throw No; set => throw No; }
        public AppearanceConstants Appearance { get => throw No; set => throw No; }
        public bool FullRedrawOnPan { get => throw No; set => throw No; }
        public object CoordinateSystem { get => throw No; set => throw No; }
        public int MaxFileBuffer { get => throw No; set => throw No; }
        public WindowModeConstants WindowMode { get => throw No; set => throw No; }
        public double RotationAngle { get => throw No; set => throw No; }
        public object VisibleRegion { get => throw No; set => throw No; }
        public void DrawShape(object shape, Symbol symbol) => throw No;
        public Ellipse TrackCircle() => throw No;
        public Line TrackLine() => throw No;
        public Polygon TrackPolygon() => throw No;
        public void PrintMap(string docName, string outputFile, bool landscapeOrientation) => throw No;
        public void ExportMap(ExportMapConstants exportType, string outputFile, double scaleFactor) => throw No;
        public void CopyMap(double scaleFactor) => throw No;
        public void CenterAt(double x, double y) => throw No;
        public void RefreshLayer(short index, object rect) => throw No;
        public void ExportMap2(ExportMapConstants exportType, string outputFile, double scaleFactor, object useSourceDepth) => throw No;
        public void OutputMap2(int hDC, int x, int y, int width, int height, object drawFlags) => throw No;
        public void RefreshRect(Rectangle rect) => throw No;
        public void EnableTIFFLZW(string licenseCode) => throw No;
        public void EnableGIF(string licenseCode) => throw No;
        public void AboutBox() => throw No;
        public GeoDatasets Wrapper2() => throw No;
        public DataConnection Wrapper3() => throw No;
        public GeoDataset Wrapper4() => throw No;
        public Layers Wrapper5() => throw No;
        public MapLayer Wrapper6() => throw No;
        public Rectangle Wrapper7() => throw No;
        public Recordset Wrapper8() => throw No;
        public Point Wrapper9() => throw No;
        public Fields Wrapper10() => throw No;
        public Field Wrapper11() => throw No;
        public Polygon Wrapper12() => throw No;
        public Line Wrapper13() => throw No;
        public Points Wrapper14() => throw No;
        public Symbol Wrapper15() => throw No;
        public ValueMapRenderer Wrapper16() => throw No;
        public Strings Wrapper17() => throw No;
        public Statistics Wrapper18() => throw No;
        public ClassBreaksRenderer Wrapper19() => throw No;
        public DotDensityRenderer Wrapper20() => throw No;
        public LabelRenderer Wrapper21() => throw No;
        public TrackingLayer Wrapper22() => throw No;
        public GeoEvent Wrapper23() => throw No;
        public Ellipse Wrapper24() => throw No;
        public ImageLayer Wrapper25() => throw No;
        public Table Wrapper26() => throw No;
        public TextSymbol Wrapper27() => throw No;
        public TableDesc Wrapper28() => throw No;
        public AddressLocation Wrapper29() => throw No;
        public PlaceLocator Wrapper30() => throw No;
        public Parts Wrapper31() => throw No;
        public Projection Wrapper32() => throw No;
        public ProjCoordSys Wrapper33() => throw No;
        public GeoCoordSys Wrapper34() => throw No;
        public Unit Wrapper35() => throw No;
        public Datum Wrapper36() => throw No;
        public Spheroid Wrapper37() => throw No;
        public PrimeMeridian Wrapper38() => throw No;
        public GeoTransformation Wrapper39() => throw No;
        public Standardizer Wrapper40() => throw No;
        public Geocoder Wrapper41() => throw No;
        public ZRenderer Wrapper42() => throw No;
        public GroupRenderer Wrapper43() => throw No;
        public ChartRenderer Wrapper44() => throw No;
        public LabelPlacer Wrapper45() => throw No;
        public EventRenderer Wrapper46() => throw No;
    }
}
