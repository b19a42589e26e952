/*
 * Declares the creatable and nameable COM types of the map component on top of the IMo dispatch
 * interfaces. Each interface here derives from one IMo interface and adds no members, so its
 * methods and DispIds all come from that base. A type that has a CoClass attribute can be written
 * as new ChartRenderer(), and the runtime creates the named class. Field, GeoDataset and Symbol
 * have no CoClass and are reached only through other objects. The member-less dispatch interfaces
 * and the hidden event interface give other declarations a type to name.
 */
using System.Runtime.InteropServices;

namespace MapObjects2
{
    /// <summary>
    /// Coclass interfaces: each carries the GUID of the IMo interface it stands for, and those with a
    /// class name it in CoClass, so `new Rectangle()` creates a RectangleClass.
    /// </summary>
    [ComImport, Guid("83259D42-4A42-11D2-AF7A-006097DA3688"), CoClass(typeof(ChartRendererClass))]
    public interface ChartRenderer : IMoChartRenderer
    {
    }

    /// <summary>
    /// Renderers are handed to the component untyped: IMoMapLayer.Renderer is a VARIANT and
    /// IMoGroupRenderer.Add takes a raw IDispatch. Any of these renderer objects compiles in either
    /// place, and the component decides which ones it accepts.
    /// </summary>
    [ComImport, Guid("9BD6A676-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(ClassBreaksRendererClass))]
    public interface ClassBreaksRenderer : IMoClassBreaksRenderer
    {
    }

    [ComImport, Guid("9BD6A64E-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(DataConnectionClass))]
    public interface DataConnection : IMoDataConnection
    {
    }

    [ComImport, Guid("9BD6A681-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(EllipseClass))]
    public interface Ellipse : IMoEllipse
    {
    }

    [ComImport, Guid("356EF6C6-73E3-11D2-BF0D-0060082D41FB"), CoClass(typeof(EventRendererClass))]
    public interface EventRenderer : IMoEventRenderer
    {
    }

    [ComImport, Guid("9BD6A65D-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(FieldsClass))]
    public interface Fields : IMoFields
    {
    }

    /// <summary>
    /// IMoGeoCoordSys.Transform takes coordinate systems as raw IDispatch, so both a ProjCoordSys
    /// and a GeoCoordSys compile as its FromCoordSys argument.
    /// </summary>
    [ComImport, Guid("F9C06026-DA8D-11D1-AF16-006097DA3688"), CoClass(typeof(GeoCoordSysClass))]
    public interface GeoCoordSys : IMoGeoCoordSys
    {
    }

    [ComImport, Guid("9BD6A64C-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(GeoDatasetsClass))]
    public interface GeoDatasets : IMoGeoDatasets
    {
    }

    [ComImport, Guid("9BD6A67F-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(GeoEventClass))]
    public interface GeoEvent : IMoGeoEvent
    {
    }

    /// <summary>
    /// An instance can be passed as the optional GeoTransformation VARIANT of
    /// IMoGeoCoordSys.Transform; leaving that argument out sends a missing VARIANT instead.
    /// </summary>
    [ComImport, Guid("F9C06035-DA8D-11D1-AF16-006097DA3688"), CoClass(typeof(GeoTransformationClass))]
    public interface GeoTransformation : IMoGeoTransformation
    {
    }

    [ComImport, Guid("2637C6F5-0472-11D2-909C-00600826393D"), CoClass(typeof(GeocoderClass))]
    public interface Geocoder : IMoGeocoder
    {
    }

    [ComImport, Guid("83259D40-4A42-11D2-AF7A-006097DA3688"), CoClass(typeof(GroupRendererClass))]
    public interface GroupRenderer : IMoGroupRenderer
    {
    }

    [ComImport, Guid("83259D44-4A42-11D2-AF7A-006097DA3688"), CoClass(typeof(LabelPlacerClass))]
    public interface LabelPlacer : IMoLabelPlacer
    {
    }

    /// <summary>
    /// IMoLayers.Item and _Item return plain IDispatch objects, so a layer read from this
    /// collection must be cast, for example to MapLayer, before its members can be called.
    /// </summary>
    [ComImport, Guid("9BD6A652-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(LayersClass))]
    public interface Layers : IMoLayers
    {
    }

    [ComImport, Guid("9BD6A663-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(LineClass))]
    public interface Line : IMoLine
    {
    }

    /// <summary>
    /// MapLayer exposes GeoDataset, Symbol, Extent and Records as the interface types declared
    /// here, so reading those properties needs no cast.
    /// </summary>
    [ComImport, Guid("9BD6A655-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(MapLayerClass))]
    public interface MapLayer : IMoMapLayer
    {
    }

    [ComImport, Guid("9BD6A696-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(PartsClass))]
    public interface Parts : IMoParts
    {
    }

    [ComImport, Guid("9BD6A694-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(PlaceLocatorClass))]
    public interface PlaceLocator : IMoPlaceLocator
    {
    }

    /// <summary>
    /// IMoPoint.DistanceToSegment takes two Point interfaces. Only objects implementing Point fit
    /// there, unlike the IDispatch shape arguments of the other geometry methods.
    /// </summary>
    [ComImport, Guid("9BD6A65B-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(PointClass))]
    public interface Point : IMoPoint
    {
    }

    [ComImport, Guid("9BD6A665-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(PointsClass))]
    public interface Points : IMoPoints
    {
    }

    [ComImport, Guid("9BD6A661-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(PolygonClass))]
    public interface Polygon : IMoPolygon
    {
    }

    [ComImport, Guid("F9C06023-DA8D-11D1-AF16-006097DA3688"), CoClass(typeof(ProjCoordSysClass))]
    public interface ProjCoordSys : IMoProjCoordSys
    {
    }

    [ComImport, Guid("9BD6A659-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(RecordsetClass))]
    public interface Recordset : IMoRecordset
    {
    }

    [ComImport, Guid("9BD6A657-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(RectangleClass))]
    public interface Rectangle : IMoRectangle
    {
    }

    [ComImport, Guid("2637C6F3-0472-11D2-909C-00600826393D"), CoClass(typeof(StandardizerClass))]
    public interface Standardizer : IMoStandardizer
    {
    }

    /// <summary>
    /// Returned by the IMoPlaceLocator and IMoGeocoder lookups, and passed to BatchMatch as its
    /// outputFields argument.
    /// </summary>
    [ComImport, Guid("9BD6A672-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(StringsClass))]
    public interface Strings : IMoStrings
    {
    }

    [ComImport, Guid("9BD6A685-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(TableClass))]
    public interface Table : IMoTable
    {
    }

    [ComImport, Guid("9BD6A68A-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(TableDescClass))]
    public interface TableDesc : IMoTableDesc
    {
    }

    [ComImport, Guid("9BD6A67D-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(TrackingLayerClass))]
    public interface TrackingLayer : IMoTrackingLayer
    {
    }

    [ComImport, Guid("9BD6A670-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(ValueMapRendererClass))]
    public interface ValueMapRenderer : IMoValueMapRenderer
    {
    }

    [ComImport, Guid("0C8392E4-3CC4-11D2-8AF6-0060082D41FB"), CoClass(typeof(ZRendererClass))]
    public interface ZRenderer : IMoZRenderer
    {
    }

    /// <summary>
    /// The CoClass target TextSymbolClass carries its own GUID, the class identifier the runtime
    /// creates; this interface's GUID is the one it shares with IMoTextSymbol.
    /// </summary>
    [ComImport, Guid("F4459B68-ED63-4137-8939-88D996B27E76"), CoClass(typeof(TextSymbolClass))]
    public interface TextSymbol : IMoTextSymbol
    {
    }

    /// <summary>
    /// Without a CoClass attribute, new Field() does not compile; instances come from
    /// IMoFields.Item, which returns this type.
    /// </summary>
    [ComImport, Guid("C05D928C-94CC-47CA-8697-B549FAF7BDA0")]
    public interface Field : IMoField
    {
    }

    [ComImport, Guid("BE48C8FA-C9A0-4AB5-AD66-149683F073B0")]
    public interface GeoDataset : IMoGeoDataset
    {
    }

    [ComImport, Guid("5F1664DD-8BF8-49DD-A367-C176E9EEF371")]
    public interface Symbol : IMoSymbol
    {
    }

    /// <summary>
    /// Map combines the control's _DMap interface with _DMapEvents_Event, and since the latter is
    /// empty it adds no members.
    /// </summary>
    [ComImport, Guid("9BD6A649-CE75-11D1-AF04-204C4F4F5020"), CoClass(typeof(MapClass))]
    public interface Map : _DMap, _DMapEvents_Event
    {
    }

    /// <summary>Types that the declarations name and no call uses: they only have to exist.</summary>
    [ComImport, Guid("052B97A6-A161-4BF8-9369-FF4CCA1AD124"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface AddressLocation
    {
    }

    /// <summary>
    /// Like AddressLocation, this interface and the ones after it declare no members and use pure
    /// IDispatch, so they can be called only by late binding.
    /// </summary>
    [ComImport, Guid("49B4F819-70A3-488A-BB18-E49158BC7FAF"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Datum
    {
    }

    [ComImport, Guid("34AAA694-C23A-4F60-BD37-B108F70E8C4C"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DotDensityRenderer
    {
    }

    [ComImport, Guid("F44131F0-455F-44A1-8899-6B6A287652E7"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ImageLayer
    {
    }

    [ComImport, Guid("D5EEC6E4-DCBF-4B6A-B617-69737EF7B080"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface LabelRenderer
    {
    }

    [ComImport, Guid("086CE8DD-DAF5-4493-AC0A-69EE720C054F"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface PrimeMeridian
    {
    }

    [ComImport, Guid("0370BAD4-39E9-408F-89CC-C61D6E9885CB"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Projection
    {
    }

    [ComImport, Guid("98A0EBA7-2F70-41F8-BF42-9B21ED43F9F9"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Spheroid
    {
    }

    [ComImport, Guid("CC822266-B74A-42FA-9AB1-00B3092527ED"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Statistics
    {
    }

    [ComImport, Guid("485296E2-4EF3-4D47-8136-904683F0D23F"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Unit
    {
    }

    /// <summary>
    /// ComVisible(false) keeps this interface out of what COM sees, and FHidden hides it from
    /// type-library browsers; it declares no members.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _DMapEvents_Event
    {
    }
}
