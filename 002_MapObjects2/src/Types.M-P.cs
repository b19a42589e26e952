/*
 * Declares managed wrappers for a COM mapping library: enums whose numeric values are passed
 * straight to it, and coclasses whose extern members have no managed bodies but are bound to COM
 * objects. Constructing one of the ...Class types with new creates the COM object named by its
 * Guid. Each call then goes through the interface that class implements, using the DispId on the
 * member. Shapes cross the boundary as IDispatch pointers and indexes and optional arguments as
 * VARIANTs, so a Points collection can be handed to PartsClass.Add or to the shape operations on
 * PointClass and PointsClass. No class here has fields, so all state lives in the COM objects.
 */
namespace MapObjects2
{
    using System;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// Values are passed to the library as plain integers, so each must stay exactly as written; 0
    /// to 15 run contiguously, then the numbering jumps to moZoom at 50.
    /// </summary>
    [Guid("9BD6A644-CE75-11D1-AF04-204C4F4F5020")]
    public enum MousePointerConstants
    {
        moDefault = 0,
        moArrow = 1,
        moCross = 2,
        moIBeam = 3,
        moIconPointer = 4,
        moSizePointer = 5,
        moSizeNESW = 6,
        moSizeNS = 7,
        moSizeNWSE = 8,
        moSizeWE = 9,
        moUpArrow = 10,
        moHourglass = 11,
        moNoDrop = 12,
        moArrowHourglass = 13,
        moArrowQuestion = 14,
        moSizeAll = 15,
        /// <summary>
        /// moZoom is written in decimal and the rest in hex, but they continue one sequence:
        /// moZoomIn is 0x33 = 51, and moPencil is 0x3a = 58.
        /// </summary>
        moZoom = 50,
        moZoomIn = 0x33,
        moZoomOut = 0x34,
        moPan = 0x35,
        moPanning = 0x36,
        moIdentify = 0x37,
        moLabel = 0x38,
        moHotLink = 0x39,
        moPencil = 0x3a
    }
    /// <summary>
    /// These members have no explicit values, so they take 0 through 4 in declaration order.
    /// Inserting or reordering one shifts every later value; for example, moTrueTypeMarker would
    /// move from 4 to 5 and no longer match what the library expects.
    /// </summary>
    [Guid("9BD6A66A-CE75-11D1-AF04-204C4F4F5020")]
    public enum MarkerStyleConstants
    {
        moCircleMarker,
        moSquareMarker,
        moTriangleMarker,
        moCrossMarker,
        moTrueTypeMarker
    }

    /// <summary>
    /// Creatable coclass: its Guid is the CLSID used when it is constructed, and ClassInterface
    /// None means no class interface is generated, so members are reached through the implemented
    /// interfaces. DefaultMember routes late-bound default access to _Item at DispId 0.
    /// </summary>
    [ComImport, Guid("9BD6A697-CE75-11D1-AF04-204C4F4F5020"), TypeLibType(TypeLibTypeFlags.FCanCreate), DefaultMember("_Item"), ClassInterface(ClassInterfaceType.None)]
    public class PartsClass : IMoParts, Parts
    {
        // Methods
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        public virtual extern void Add([MarshalAs(UnmanagedType.IDispatch)] object Points);
        /// <summary>
        /// Indexes here are short, so only positions up to 32767 can be passed, unlike the int
        /// indexes of PointsClass. The points argument is sent as an IDispatch pointer, so the
        /// managed signature accepts any object that can be marshaled that way.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Set(short index, [MarshalAs(UnmanagedType.IDispatch)] object Points);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        public virtual extern void Remove(short index);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern void Insert(short index, [MarshalAs(UnmanagedType.IDispatch)] object Points);
        /// <summary>
        /// Item takes a VARIANT, so its argument is not limited to the short used by Set, Remove
        /// and Insert. The result comes back as a plain object that callers cast to the interface
        /// they expect.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Item);
        /// <summary>
        /// _Item is the DispId 0 default member that DefaultMember names for indexer-style access.
        /// FHidden hides it in the type library; it takes the same argument as Item.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object _Item([MarshalAs(UnmanagedType.Struct)] object Item);
    }

    /// <summary>
    /// X and Y are the only properties; the remaining members take other shapes as IDispatch
    /// objects and compute against them inside the COM object.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport, Guid("9BD6A65C-CE75-11D1-AF04-204C4F4F5020")]
    public class PointClass : IMoPoint, Point
    {
        /// <summary>
        /// Each get and set is a separate call into the COM object, so reading both X and Y costs
        /// two calls, and nothing is cached on the managed side.
        /// </summary>
        [DispId(1)]
        public virtual extern double X { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(2)]
        public virtual extern double Y { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        // Methods
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double DistanceTo([MarshalAs(UnmanagedType.IDispatch)] object shape);
        /// <summary>
        /// Unlike the other methods here, the segment ends are typed as Point interfaces rather
        /// than IDispatch objects, so callers must pass objects that implement Point.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double DistanceToSegment([MarshalAs(UnmanagedType.Interface)] Point point1, [MarshalAs(UnmanagedType.Interface)] Point point2);
        /// <summary>
        /// Returns a typed Points collection rather than a plain object, while shape is still sent
        /// as IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Points GetCrossings([MarshalAs(UnmanagedType.IDispatch)] object shape);
        /// <summary>
        /// The result is a plain IDispatch object, and the COM side decides its concrete shape.
        /// Extent is Optional: when a C# caller omits it, the compiler passes Type.Missing, which
        /// marshals as a missing-argument VARIANT.
        /// </summary>
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Union([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        /// <summary>
        /// Same marshaling as Union: anotherShape goes as IDispatch, Extent as an optional VARIANT,
        /// and the result comes back as a plain object.
        /// </summary>
        [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Xor([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        /// <summary>
        /// Same marshaling as Union; only the DispId differs, and that DispId selects the operation
        /// on the COM side.
        /// </summary>
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Difference([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        /// <summary>
        /// Same marshaling as Union and Xor, bound through DispId 12.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Intersect([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        /// <summary>
        /// Buffer takes a double distance instead of a second shape; Extent is optional, as in
        /// Union.
        /// </summary>
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Buffer(double distance, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
    }

    /// <summary>
    /// As with PartsClass, DefaultMember routes default access to the hidden _Item at DispId 0.
    /// Item at DispId 4 takes the same VARIANT argument and returns the same Point interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), DefaultMember("_Item"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("9BD6A666-CE75-11D1-AF04-204C4F4F5020")]
    public class PointsClass : IMoPoints, Points
    {
        // Methods
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        public virtual extern Point Item([MarshalAs(UnmanagedType.Struct)] object Item);
        /// <summary>
        /// Add and Insert take a Point interface rather than IDispatch. Set, Remove and Insert
        /// index with int, not the short that PartsClass uses.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern void Add([MarshalAs(UnmanagedType.Interface)] Point Point);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void Set(int index, [MarshalAs(UnmanagedType.Interface)] Point Point);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        public virtual extern void Remove(int index);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8)]
        public virtual extern void Insert(int index, [MarshalAs(UnmanagedType.Interface)] Point Point);
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Reverse();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        public virtual extern void Offset(double deltaX, double deltaY);
        /// <summary>
        /// From DistanceTo on, the shape methods repeat PointClass's signatures but with DispIds 11
        /// through 17. These numbers must match this class's interface, not PointClass's, or calls
        /// reach the wrong member.
        /// </summary>
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double DistanceTo([MarshalAs(UnmanagedType.IDispatch)] object shape);
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Points GetCrossings([MarshalAs(UnmanagedType.IDispatch)] object shape);
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Union([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Xor([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Difference([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        /// <summary>
        /// 0x10 is 16, and 0x11 below is 17, continuing the decimal sequence above.
        /// </summary>
        [DispId(0x10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Intersect([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x11)]
        public virtual extern object Buffer(double distance, [MarshalAs(UnmanagedType.Struct), Optional] object Extent);
        /// <summary>
        /// Hidden default member at DispId 0. It returns a Point interface like Item, whereas
        /// PartsClass._Item returns a plain object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Point _Item([MarshalAs(UnmanagedType.Struct)] object Item);
    }
    /// <summary>
    /// Implicit values give the first three members 0, 1 and 2. The explicit ones are out of order
    /// but cover 3 through 9 once each. A new member added after moParm_iAzimuth without a value
    /// would get 8 and collide with moParm_iFirstLongitude.
    /// </summary>
    [Guid("9B0F9E65-DDCF-11D1-AF16-006097DA3688")]
    public enum ParameterIndexConstants
    {
        moParm_iFalseEasting,
        moParm_iFalseNorthing,
        moParm_iCentralMeridian,
        moParm_iCentralParallel = 6,
        moParm_iFirstParallel = 3,
        moParm_iFirstLongitude = 8,
        moParm_iSecondParallel = 4,
        moParm_iSecondLongitude = 9,
        moParm_iScale = 5,
        moParm_iAzimuth = 7
    }

    /// <summary>
    /// These codes are fixed values passed to the library and are not contiguous, so each must be
    /// kept exactly and none can be inferred from its neighbor.
    /// </summary>
    [Guid("9B0F9E66-DDCF-11D1-AF16-006097DA3688")]
    public enum ParameterTypeConstants
    {
        moParm_FalseEasting = 3082,
        moParm_FalseNorthing = 3083,
        moParm_CentralMeridian = 3088,
        moParm_StandardParallel1 = 3078,
        moParm_StandardParallel2 = 3079,
        moParm_ScaleFactor = 3093,
        moParm_CentralParallel = 3089,
        moParm_OriginLongitude = 3080,
        moParm_OriginLatitude = 3081,
        moParm_Azimuth = 3094,
        /// <summary>
        /// The values from here on fall in a separate, higher range (36071 to 36084) than the ones
        /// above (3078 to 3094).
        /// </summary>
        moParm_FirstPointLatitude = 36081,
        moParm_SecondPointLatitude = 36082,
        moParm_FirstPointLongitude = 36083,
        moParm_SecondPointLongitude = 36084,
        moParm_DeltaX = 36071,
        moParm_DeltaY = 36072,
        moParm_DeltaZ = 36073,
        moParm_RotationX = 36074,
        moParm_RotationY = 36075,
        moParm_RotationZ = 36076,
        moParm_DeltaScale = 36077
    }

    /// <summary>
    /// Hex and decimal are mixed: 0x2581 and 0x2583 through 0x2587 are 9601 and 9603 through 9607,
    /// alongside moMethod_NADCON at 9613 written in decimal.
    /// </summary>
    [Guid("C350AAC1-DE7E-11D1-AF17-006097DA3688")]
    public enum MethodConstants
    {
        moMethod_LongitudeRotation = 0x2581,
        moMethod_Geocentric = 0x2583,
        moMethod_Molodensky = 0x2584,
        moMethod_MolodenskyAbridged = 0x2585,
        moMethod_PositionVector = 0x2586,
        moMethod_CoordinateFrame = 0x2587,
        /// <summary>
        /// moMethod_BursaWolf and moMethod_HARN lie well outside that range. The enum's underlying
        /// type is int, so 109613 fits without overflow.
        /// </summary>
        moMethod_BursaWolf = 42607,
        moMethod_NADCON = 9613,
        moMethod_HARN = 109613
    }
    /// <summary>
    /// The DispIds must match the interface, or the calls bind to the wrong member.
    /// </summary>
    [Guid("9BD6A656-CE75-11D1-AF04-204C4F4F5020"), ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class MapLayerClass : IMoMapLayer, MapLayer
    {
        /// <summary>
        /// Getters and setters are separate COM calls, and GeoDataset and Symbol cross as interface
        /// pointers in both directions.
        /// </summary>
        [DispId(1)]
        public virtual extern GeoDataset GeoDataset { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(2)]
        public virtual extern Symbol Symbol { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
        /// <summary>
        /// Records has only a getter, so a recordset can be read from the layer but not assigned to
        /// it.
        /// </summary>
        [DispId(3)]
        public virtual extern Recordset Records { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// Renderer is a VARIANT rather than an interface, so renderer objects of different types
        /// can be assigned through the same property. The getter returns a plain object that
        /// callers cast.
        /// </summary>
        [DispId(4)]
        public virtual extern object Renderer { [MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Struct)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Struct)] set; }
        /// <summary>
        /// Under default COM interop marshaling, bool crosses as VARIANT_BOOL.
        /// </summary>
        [DispId(5)]
        public virtual extern bool Visible { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(6)]
        public virtual extern Rectangle Extent { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Interface)] set; }
        // Methods
        [DispId(0x16)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern Recordset SearchExpression([MarshalAs(UnmanagedType.BStr)] string expression);
        /// <summary>
        /// The string arguments are marshaled as BSTRs for the duration of the call. If a C# caller
        /// omits CheckFields, it arrives as a missing VARIANT; the bool result is returned
        /// directly.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x17)]
        public virtual extern bool AddRelate([MarshalAs(UnmanagedType.BStr)] string toField, [MarshalAs(UnmanagedType.Interface)] Table Table, [MarshalAs(UnmanagedType.BStr)] string fromField, [MarshalAs(UnmanagedType.Struct), Optional] object CheckFields);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x18)]
        public virtual extern void RemoveRelates();
        /// <summary>
        /// shape is an IDispatch object, so different shape types use the same signature; the
        /// expression travels alongside it as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x19)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Recordset SearchByDistance([MarshalAs(UnmanagedType.IDispatch)] object shape, double distance, [MarshalAs(UnmanagedType.BStr)] string expression);
        /// <summary>
        /// searchMethod is an enum and crosses as its integer value, so its members must match the
        /// values the library expects.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1a)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Recordset SearchShape([MarshalAs(UnmanagedType.IDispatch)] object shape, SearchMethodConstants searchMethod, [MarshalAs(UnmanagedType.BStr)] string expression);
        /// <summary>
        /// force and the result both cross as VARIANT_BOOL.
        /// </summary>
        [DispId(0x1b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool BuildIndex(bool force);
    }
    /// <summary>
    /// Creatable coclass with no properties in this declaration; every member is a method that
    /// takes string arguments marshaled as BSTRs.
    /// </summary>
    [ComImport, Guid("9BD6A695-CE75-11D1-AF04-204C4F4F5020"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class PlaceLocatorClass : IMoPlaceLocator, PlaceLocator
    {
        // Methods
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        public virtual extern Points Locate([MarshalAs(UnmanagedType.BStr)] string placeName);
        /// <summary>
        /// Results come back as a Strings collection interface rather than a .NET array.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Strings FindApproximateMatches([MarshalAs(UnmanagedType.BStr)] string placeName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Strings FindAllPlaceNames([MarshalAs(UnmanagedType.BStr)] string prefix);
        /// <summary>
        /// BuildIndex has DispId 3 although it is declared last, because binding goes by DispId,
        /// not by position in the class.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool BuildIndex([MarshalAs(UnmanagedType.BStr)] string Field, bool force);
    }
}
