/*
 * Declares .NET views of a COM mapping type library: enums of named constants (colors, appearance,
 * alignment, code pages, cancel actions, connection error codes, chart types, directions, datums)
 * and three COM-imported classes. Every member of those classes is extern, so the runtime forwards
 * each call to the native object and the classes keep no managed state of their own. Creating
 * ClassBreaksRendererClass, ChartRendererClass or DataConnectionClass with new activates the COM
 * class whose CLSID is the Guid attribute on that class. Colors cross the boundary as uint values
 * in OLE_COLOR form, strings as BSTRs, and object results as COM interface or IDispatch pointers.
 */
namespace MapObjects2
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Values are packed as OLE_COLOR-style 0x00BBGGRR integers, with red in the low byte and blue
    /// in the third byte, so a member cast to uint can be passed straight to the renderer color
    /// parameters. For example, moOrange = 0x80ff splits into red 0xff, green 0x80 and blue 0x00.
    /// </summary>
    [Guid("9BD6A66D-CE75-11D1-AF04-204C4F4F5020")]
    public enum ColorConstants
    {
        moBlack = 0,
        /// <summary>
        /// Only the third byte is set here, which is the blue channel in BGR order; moRed = 0xff
        /// sets only the low byte.
        /// </summary>
        moBlue = 0xff0000,
        moBrown = 0x404080,
        moCyan = 0xffff00,
        moDarkGray = 0x404040,
        moDarkGreen = 0x8000,
        moGray = 0x808080,
        moGreen = 0xff00,
        /// <summary>
        /// This is a mixed color rather than a pure channel: 0x6b97a7 gives red 0xa7, green 0x97
        /// and blue 0x6b.
        /// </summary>
        moKhaki = 0x6b97a7,
        moLightGray = 0xc0c0c0,
        moLightYellow = 0x80ffff,
        moLimeGreen = 0xc0dcc0,
        moMagenta = 0xff00ff,
        moMaroon = 0x80,
        moNavy = 0x804000,
        moOlive = 0x8080,
        moOrange = 0x80ff,
        moPaleYellow = 0xd0ffff,
        moPurple = 0x800080,
        moRed = 0xff,
        moTeal = 0x808040,
        moWhite = 0xffffff,
        moYellow = 0xffff
    }

    /// <summary>
    /// moFlat is the zero member, so default(AppearanceConstants) and any unset field of this type
    /// read as moFlat.
    /// </summary>
    [Guid("9BD6A642-CE75-11D1-AF04-204C4F4F5020")]
    public enum AppearanceConstants
    {
        mo3D = 1,
        moFlat = 0
    }

    /// <summary>
    /// No member is zero, so default(AlignmentConstants) or an unset field holds 0, which matches
    /// no name. The values are also not in declaration order, running from moAlignTop = 1 to
    /// moAlignBaseline = 6.
    /// </summary>
    [Guid("9BD6A67C-CE75-11D1-AF04-204C4F4F5020")]
    public enum AlignmentConstants
    {
        moAlignBaseline = 6,
        moAlignBottom = 2,
        moAlignCenter = 5,
        moAlignLeft = 3,
        moAlignRight = 4,
        moAlignTop = 1
    }

    /// <summary>
    /// moDefaultCodePage is the zero member, so an unset value of this type means the default code
    /// page rather than ANSI or OEM.
    /// </summary>
    [Guid("9BD6A689-CE75-11D1-AF04-204C4F4F5020")]
    public enum CodePageConstants
    {
        moAnsiCodePage = 2,
        moDefaultCodePage = 0,
        moOemCodePage = 1
    }

    /// <summary>
    /// moCancelNone = 0 is the default of this enum, so an unset cancel value reads as no
    /// cancellation. moCancelMap = 1 and moCancelLayer = 2 are the nonzero choices.
    /// </summary>
    [Guid("9BD6A645-CE75-11D1-AF04-204C4F4F5020")]
    public enum CancelActionConstants
    {
        moCancelLayer = 2,
        moCancelMap = 1,
        moCancelNone = 0
    }

    /// <summary>
    /// Codes fall into two bands: non-negative general codes from moNoError = 0 up to moHostUnknown
    /// = 9, and negative moSE_ codes. Code that sorts a result can test value &gt;= 0 versus value
    /// &lt; 0 before looking at individual names.
    /// </summary>
    [Guid("9BD6A668-CE75-11D1-AF04-204C4F4F5020")]
    public enum ConnectionErrorConstants
    {
        moNoError = 0,
        moUnknownError = 1,
        moAccessDenied = 2,
        moInvalidUser = 3,
        moNetworkTimeout = 4,
        moInvalidDatabase = 5,
        moTasksExceeded = 6,
        moFileNotFound = 7,
        moInvalidDirectory = 8,
        moHostUnknown = 9,
        /// <summary>
        /// From here the moSE_ values count down by one per member, from -1 to -168, except where
        /// two names share a value further down.
        /// </summary>
        moSE_FAILURE = -1,
        moSE_INVALID_LAYERINFO_OBJECT = -2,
        moSE_NO_ANNOTATION = -3,
        moSE_FINISHED = -4,
        moSE_SDE_NOT_STARTED = -5,
        moSE_UNCHANGED = -6,
        moSE_CONNECTIONS_EXCEEDED = -7,
        moSE_LOGIN_NOT_ALLOWED = -8,
        moSE_INVALID_USER = -9,
        moSE_NET_FAILURE = -10,
        moSE_NET_TIMEOUT = -11,
        moSE_OUT_OF_SVMEM = -12,
        moSE_OUT_OF_CLMEM = -13,
        moSE_OUT_OF_CONTEXT = -14,
        moSE_NO_ACCESS = -15,
        moSE_TOO_MANY_LAYERS = -16,
        moSE_NO_LAYER_SPECIFIED = -17,
        moSE_LAYER_LOCKED = -18,
        moSE_LAYER_EXISTS = -19,
        moSE_LAYER_NOEXIST = -20,
        moSE_LAYER_INUSE = -21,
        moSE_FID_NOEXIST = -22,
        moSE_FID_EXISTS = -23,
        moSE_LAYER_MISMATCH = -24,
        moSE_NO_PERMISSIONS = -25,
        moSE_INVALID_NOT_NULL = -26,
        moSE_INVALID_SHAPE = -27,
        moSE_INVALID_LAYER_NUMBER = -28,
        moSE_INVALID_ENTITY_TYPE = -29,
        moSE_INVALID_SEARCH_METHOD = -30,
        moSE_INVALID_ETYPE_MASK = -31,
        moSE_BIND_CONFLICT = -32,
        moSE_INVALID_GRIDSIZE = -33,
        moSE_INVALID_LOCK_MODE = -34,
        moSE_ETYPE_NOT_ALLOWED = -35,
        moSE_TOO_MANY_POINTS = -36,
        moSE_TABLE_NOEXIST = -37,
        moSE_ATTR_NOEXIST = -38,
        moSE_LICENSE_FAILURE = -39,
        moSE_OUT_OF_LICENSES = -40,
        moSE_INVALID_COLUMN_VALUE = -41,
        /// <summary>
        /// moSE_INVALID_WHERE and the next member both equal -42. Enum.ToString or Enum.GetName on
        /// -42 can return either name, and a switch cannot list both as case labels because the
        /// compiler rejects duplicate case values.
        /// </summary>
        moSE_INVALID_WHERE = -42,
        moSE_INVALID_SQL = -42,
        /// <summary>
        /// Numbering resumes at -43 after the shared -42, so the remaining codes in this block keep
        /// counting down by one to -168.
        /// </summary>
        moSE_LOG_NOEXIST = -43,
        moSE_LOG_NOACCESS = -44,
        moSE_LOG_NOTOPEN = -45,
        moSE_LOG_IO_ERROR = -46,
        moSE_NO_SHAPES = -47,
        moSE_NO_LOCKS = -48,
        moSE_LOCK_CONFLICT = -49,
        moSE_OUT_OF_LOCKS = -50,
        moSE_DB_IO_ERROR = -51,
        moSE_STREAM_IN_PROGRESS = -52,
        moSE_INVALID_COLUMN_TYPE = -53,
        moSE_TOPO_ERROR = -54,
        moSE_ATTR_CONV_ERROR = -55,
        moSE_INVALID_COLUMN_DEF = -56,
        moSE_INVALID_SHAPE_BUF_SIZE = -57,
        moSE_INVALID_ENVELOPE = -58,
        moSE_TEMP_IO_ERROR = -59,
        moSE_GSIZE_TOO_SMALL = -60,
        moSE_LICENSE_EXPIRED = -61,
        moSE_TABLE_EXISTS = -62,
        moSE_INDEX_EXISTS = -63,
        moSE_INDEX_NOEXIST = -64,
        moSE_INVALID_POINTER = -65,
        moSE_INVALID_PARAM_VALUE = -66,
        moSE_ALL_SLIVERS = -67,
        moSE_TRANS_IN_PROGRESS = -68,
        moSE_IOMGR_NO_DBMS_CONNECT = -69,
        moSE_DUPLICATE_ARC = -70,
        moSE_INVALID_ANNO_OBJECT = -71,
        moSE_PT_NO_EXIST = -72,
        moSE_PTS_NOT_ADJACENT = -73,
        moSE_INVALID_MID_PT = -74,
        moSE_INVALID_END_PT = -75,
        moSE_INVALID_RADIUS = -76,
        moSE_LOAD_ONLY_LAYER = -77,
        moSE_LAYERS_NOT_FOUND = -78,
        moSE_FILE_IO_ERROR = -79,
        moSE_BLOB_SIZE_TOO_LARGE = -80,
        moSE_CORRIDOR_OUT_OF_BOUNDS = -81,
        moSE_SHAPE_INTEGRITY_ERROR = -82,
        moSE_NOT_IMPLEMENTED_YET = -83,
        moSE_CAD_EXISTS = -84,
        moSE_INVALID_TRANSID = -85,
        moSE_INVALID_LAYER_NAME = -86,
        moSE_INVALID_LAYER_KEYWORD = -87,
        moSE_INVALID_RELEASE = -88,
        moSE_VERSION_TBL_EXISTS = -89,
        moSE_COLUMN_NOT_BOUND = -90,
        moSE_INVALID_INDICATOR_VALUE = -91,
        moSE_INVALID_CONNECTION = -92,
        moSE_INVALID_DBA_PASSWORD = -93,
        moSE_PATH_NOT_FOUND = -94,
        moSE_SDEHOME_NOT_SET = -95,
        moSE_NOT_TABLE_OWNER = -96,
        moSE_PROCESS_NOT_FOUND = -97,
        moSE_INVALID_DBMS_LOGIN = -98,
        moSE_PASSWORD_TIMEOUT = -99,
        moSE_INVALID_SERVER = -100,
        moSE_IOMGR_NOT_AVAILABLE = -101,
        moSE_SERVICE_NOT_FOUND = -102,
        moSE_INVALID_STATS_TYPE = -103,
        moSE_INVALID_DISTINCT_TYPE = -104,
        moSE_INVALID_GRANT_REVOKE = -105,
        moSE_INVALID_SDEHOME = -106,
        moSE_INVALID_STREAM = -107,
        moSE_TOO_MANY_STREAMS = -108,
        moSE_OUT_OF_MUTEXES = -109,
        moSE_CONNECTION_LOCKED = -110,
        moSE_CONNECTION_IN_USE = -111,
        moSE_NOT_A_SELECT_STATEMENT = -112,
        moSE_FUNCTION_SEQUENCE_ERROR = -113,
        moSE_WRONG_COLUMN_TYPE = -114,
        moSE_PTABLE_LOCKED = -115,
        moSE_PTABLE_IN_USE = -116,
        moSE_STABLE_LOCKED = -117,
        moSE_STABLE_IN_USE = -118,
        moSE_INVALID_FILTER_TYPE = -119,
        moSE_NO_CAD = -120,
        moSE_INSTANCE_NOT_AVAILABLE = -121,
        moSE_INSTANCE_TOO_EARLY = -122,
        moSE_INVALID_SYSTEM_UNITS = -123,
        moSE_INVALID_UNITS = -124,
        moSE_INVALID_CAD_OBJECT = -125,
        moSE_INVALID_NUM_OF_PTS = -126,
        moSE_INVALID_SPATIAL_CONSTRAINT = -127,
        moSE_INVALID_STREAM_TYPE = -128,
        moSE_INVALID_SPATIAL_COLUMN = -129,
        moSE_NO_SPATIAL_MASKS = -130,
        moSE_IOMGR_NOT_FOUND = -131,
        moSE_SYSTEM_IS_CLIENT_ONLY = -132,
        moSE_MULTIPLE_SPATIAL_COLS = -133,
        moSE_INVALID_SHAPE_OBJECT = -134,
        moSE_INVALID_PARTNUM = -135,
        moSE_INCOMPATIBLE_SHAPES = -136,
        moSE_INVALID_PART_OFFSET = -137,
        moSE_INCOMPATIBLE_COORDREFS = -138,
        moSE_COORD_OUT_OF_BOUNDS = -139,
        moSE_LAYER_CACHE_FULL = -140,
        moSE_INVALID_COORDREF_OBJECT = -141,
        moSE_INVALID_COORDSYS_ID = -142,
        moSE_INVALID_COORDSYS_DESC = -143,
        moSE_INVALID_ROW_ID_LAYER = -144,
        moSE_PROJECTION_ERROR = -145,
        moSE_ARRAY_BYTES_EXCEEDED = -146,
        moSE_POLY_SHELLS_OVERLAP = -147,
        moSE_TOO_FEW_POINTS = -148,
        moSE_INVALID_PART_SEPARATOR = -149,
        moSE_INVALID_POLYGON_CLOSURE = -150,
        moSE_INVALID_OUTER_SHELL = -151,
        moSE_ZERO_AREA_POLYGON = -152,
        moSE_POLYGON_HAS_VERTICAL_LINE = -153,
        moSE_OUTER_SHELLS_OVERLAP = -154,
        moSE_SELF_INTERSECTING = -155,
        moSE_INVALID_EXPORT_FILE = -156,
        moSE_READ_ONLY_SHAPE = -157,
        moSE_INVALID_DATA_SOURCE = -158,
        moSE_INVALID_STREAM_SPEC = -159,
        moSE_INVALID_ALTER_OPERATION = -160,
        moSE_INVALID_SPATIAL_COL_NAME = -161,
        moSE_INVALID_DATABASE = -162,
        moSE_SPATIAL_SQL_NOT_INSTALLED = -163,
        moSE_NORM_DIM_INFO_NOT_FOUND = -164,
        moSE_NORM_DIM_TAB_VALUE_NOT_FOUND = -165,
        moSE_UNSUPPORTED_NORMALIZED_OPERATION = -166,
        moSE_INVALID_REGISTERED_LAYER_OPTION = -167,
        moSE_READ_ONLY = -168,
        /// <summary>
        /// A separate block starts at -1000 and runs to -1008, leaving a gap after -168. A test
        /// such as value &lt;= -1000 separates these codes from the -1 to -168 block.
        /// </summary>
        moSE_SDE_WARNING = -1000,
        moSE_ETYPE_CHANGED = -1001,
        moSE_AUTOCOMMITTED = -1002,
        moSE_TOO_MANY_DISTINCTS = -1003,
        moSE_NULL_VALUE = -1004,
        moSE_NO_ROWS_UPDATED = -1005,
        moSE_NO_CPGCVT = -1006,
        moSE_NO_CPGHOME = -1007,
        moSE_DBMS_DOES_NOT_SUPPORT = -1008
    }

    /// <summary>
    /// new ClassBreaksRendererClass() activates the COM class with this Guid as its CLSID.
    /// ClassInterfaceType.None means no class interface is generated, so callers reach the native
    /// object through IMoClassBreaksRenderer or ClassBreaksRenderer.
    /// </summary>
    [ComImport, Guid("9BD6A677-CE75-11D1-AF04-204C4F4F5020"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class ClassBreaksRendererClass : IMoClassBreaksRenderer, ClassBreaksRenderer
    {
        /// <summary>
        /// Both colors are uint OLE_COLOR values in 0x00BBGGRR form, so a ColorConstants member
        /// must be cast, as in (uint)ColorConstants.moBlue. The call only forwards its arguments to
        /// the native object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern void RampColors([ComAliasName("stdole.OLE_COLOR")] uint startColor, [ComAliasName("stdole.OLE_COLOR")] uint endColor);
        /// <summary>
        /// get_Symbol and set_Symbol share DispId 8 and are both SpecialName, so together they form
        /// the getter and setter of one indexed Symbol property of the COM type. The index is a
        /// short, so an int loop counter needs a cast, and values above 32767 cannot be passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName, DispId(8)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Symbol get_Symbol(short index);
        /// <summary>
        /// Both sizes are 16-bit shorts, like the symbol index, so int values need an explicit cast
        /// and are limited to the short range.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void SizeSymbols(short startSize, short endSize);
        /// <summary>
        /// The new Symbol is passed as a COM interface pointer, so it must be an object that
        /// implements the Symbol interface for the native side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(8), SpecialName]
        public virtual extern void set_Symbol(short index, [MarshalAs(UnmanagedType.Interface)] Symbol value);
    }

    /// <summary>
    /// moPie is the zero member, so an unset ChartTypeConstants value reads as a pie chart rather
    /// than a bar chart.
    /// </summary>
    [Guid("83259D46-4A42-11D2-AF7A-006097DA3688")]
    public enum ChartTypeConstants
    {
        moBar = 1,
        moPie = 0
    }

    /// <summary>
    /// new ChartRendererClass() activates the COM class with this Guid as its CLSID. As with the
    /// other renderer, its members are reached through IMoChartRenderer or ChartRenderer, not
    /// through a generated class interface.
    /// </summary>
    [Guid("83259D43-4A42-11D2-AF7A-006097DA3688"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComImport]
    public class ChartRendererClass : IMoChartRenderer, ChartRenderer
    {
        /// <summary>
        /// get_Color and set_Color share DispId 13 and form one indexed Color property. The short
        /// index selects the entry, and the uint result is an OLE_COLOR in 0x00BBGGRR form that can
        /// be compared with a ColorConstants member after a cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName, DispId(13)][return: ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_Color(short index);
        /// <summary>
        /// The value goes over as a raw OLE_COLOR uint; for example, (uint)ColorConstants.moRed
        /// passes 0xff, which sets only the red byte.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName, DispId(13)]
        public virtual extern void set_Color(short index, [ComAliasName("stdole.OLE_COLOR")] uint value);
        /// <summary>
        /// NoNullValue takes no arguments and returns nothing; whatever it changes lives in the
        /// native object and is visible only through other members.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        public virtual extern void NoNullValue();
    }

    /// <summary>
    /// moDirection_Reverse is the zero member, so an unset DirectionConstants value means reverse,
    /// not forward.
    /// </summary>
    [Guid("7530F531-E988-11D1-AF29-006097DA3688")]
    public enum DirectionConstants
    {
        moDirection_Forward = 1,
        moDirection_Reverse = 0
    }

    /// <summary>
    /// Values are neither contiguous nor in declaration order, and they fall in three bands: 6001
    /// to 6902, 39001 to 39260, and 104269. For example, moDatum_Clarke1880 = 6034 is declared
    /// after moDatum_Clarke1866Michigan = 6009, so callers should compare members by name rather
    /// than by range or position. No member is zero, so default(DatumConstants) matches no name.
    /// </summary>
    [Guid("9B0F9E62-DDCF-11D1-AF16-006097DA3688")]
    public enum DatumConstants
    {
        moDatum_Airy1830 = 6001,
        moDatum_ModifiedAiry = 6002,
        moDatum_Australian = 6003,
        moDatum_Bessel1841 = 6004,
        moDatum_ModifiedBessel = 6005,
        moDatum_BesselNamibia = 6006,
        moDatum_Clarke1858 = 6007,
        moDatum_Clarke1866 = 6008,
        moDatum_Clarke1866Michigan = 6009,
        moDatum_Clarke1880 = 6034,
        moDatum_Clarke1880Arc = 6013,
        moDatum_Clarke1880Benoit = 6010,
        moDatum_Clarke1880IGN = 6011,
        moDatum_Clarke1880RGS = 6012,
        moDatum_Clarke1880SGA = 6014,
        moDatum_Everest1830 = 6015,
        moDatum_Everest1967 = 6016,
        moDatum_Everest1975 = 6017,
        moDatum_ModifiedEverest = 6018,
        moDatum_GEM10C = 6031,
        moDatum_GRS1967 = 6036,
        moDatum_GRS1980 = 6019,
        moDatum_Helmert1906 = 6020,
        moDatum_Indonesian = 6021,
        moDatum_International1927 = 6022,
        moDatum_International1967 = 6023,
        moDatum_Krasovksy1940 = 6024,
        moDatum_NWL9D = 6025,
        moDatum_OSU1986F = 6032,
        moDatum_OSU1991A = 6033,
        moDatum_Plessis1817 = 6027,
        moDatum_AuthalicSphere = 6035,
        moDatum_Struve1860 = 6028,
        moDatum_WarOffice = 6029,
        moDatum_WGS1966 = 39001,
        moDatum_Fischer1960 = 39002,
        moDatum_Fischer1968 = 39003,
        moDatum_ModifiedFischer = 39004,
        moDatum_Hough1960 = 39005,
        moDatum_ModifiedEverest1969 = 39006,
        moDatum_Walbeck = 39007,
        moDatum_AuthalicSphereArcInfo = 39008,
        moDatum_Adindan = 6201,
        moDatum_Afgooye = 6205,
        moDatum_Agadez = 6206,
        moDatum_AGD1966 = 6202,
        moDatum_AGD1984 = 6203,
        moDatum_AinElAbd1970 = 6204,
        moDatum_AmersFoort = 6289,
        moDatum_Aratu = 6208,
        moDatum_Arc1950 = 6209,
        moDatum_Arc1960 = 6210,
        moDatum_ATF = 6901,
        moDatum_ATS1977 = 6122,
        moDatum_Barbados = 6212,
        moDatum_Batavia = 6211,
        moDatum_Beduaram = 6213,
        moDatum_Beijing1954 = 6214,
        moDatum_Belge1950 = 6215,
        moDatum_Belge1972 = 6313,
        moDatum_Bermuda1957 = 6216,
        moDatum_Bern1898 = 6217,
        moDatum_Bern1938 = 6306,
        moDatum_Bogota = 6218,
        moDatum_BukitRimpah = 6219,
        moDatum_Camacupa = 6220,
        moDatum_CampoInchauspe = 6221,
        moDatum_Cape = 6222,
        moDatum_Carthage = 6223,
        moDatum_Chua = 6224,
        moDatum_Conakry1905 = 6315,
        moDatum_CorregoAlegre = 6225,
        moDatum_CoteDIvoire = 6226,
        moDatum_Datum73 = 6274,
        moDatum_DeirEzZor = 6227,
        moDatum_DealulPiscului1933 = 6316,
        moDatum_DealulPiscului1970 = 6317,
        moDatum_DHDN = 6314,
        moDatum_Douala = 6228,
        moDatum_EuropeanDatum1950 = 6230,
        moDatum_EuropeanDatum1987 = 6231,
        moDatum_Egpyt1907 = 6229,
        moDatum_ETRS1989 = 6258,
        moDatum_Fahud = 6232,
        moDatum_Gandajika1970 = 6233,
        moDatum_Garoua = 6234,
        moDatum_GDA1994 = 6283,
        moDatum_GGRS1987 = 6121,
        moDatum_Greek = 6120,
        moDatum_GuyaneFrancaise = 6235,
        moDatum_HeratNorth = 6255,
        moDatum_HitoXVIII1963 = 6254,
        moDatum_HuTzuShan = 6236,
        moDatum_Hungarian1972 = 6237,
        moDatum_Indian1954 = 6239,
        moDatum_Indian1975 = 6240,
        moDatum_Indonesian1974 = 6238,
        moDatum_Jamaica1875 = 6241,
        moDatum_Jamaica1969 = 6242,
        moDatum_Kalianpur = 6243,
        moDatum_Kandawala = 6244,
        moDatum_Kertau = 6245,
        moDatum_KKJ = 6123,
        moDatum_KOC = 6246,
        moDatum_KUDAMS = 6319,
        moDatum_LaCanoa = 6247,
        moDatum_Lake = 6249,
        moDatum_Leigon = 6250,
        moDatum_Liberia1964 = 6251,
        moDatum_Lisbon = 6207,
        moDatum_LomaQuintana = 6288,
        moDatum_Lome = 6252,
        moDatum_Luzon1911 = 6253,
        moDatum_Mahe1971 = 6256,
        moDatum_Makassar = 6257,
        moDatum_Malongo1987 = 6259,
        moDatum_Manoca = 6260,
        moDatum_Massawa = 6262,
        moDatum_Merchich = 6261,
        moDatum_MGI = 6312,
        moDatum_Mhast = 6264,
        moDatum_Minna = 6263,
        moDatum_MonteMario = 6265,
        moDatum_MPoraloko = 6266,
        moDatum_NADMichigan = 6268,
        moDatum_NAD1927 = 6267,
        moDatum_NAD1983 = 6269,
        /// <summary>
        /// This is the only value outside the other two bands, above 39260, and it still fits the
        /// int underlying type.
        /// </summary>
        moDatum_NAD1983HARN = 104269,
        moDatum_Nahrwan1967 = 6270,
        moDatum_Naparima1972 = 6271,
        moDatum_NordDeGuerre = 6902,
        moDatum_NGN = 6318,
        moDatum_NGO1948 = 6273,
        moDatum_NordSahara1959 = 6307,
        moDatum_NSWC9Z_2 = 6276,
        moDatum_NTF = 6275,
        moDatum_NZGD1949 = 6272,
        moDatum_OSSN1980 = 6279,
        moDatum_OSGB1936 = 6277,
        moDatum_OSGB1970SN = 6278,
        moDatum_Padang1884 = 6280,
        moDatum_Palestine1923 = 6281,
        moDatum_PointeNoire = 6282,
        moDatum_PSAD1956 = 6248,
        moDatum_Pulkovo1942 = 6284,
        moDatum_Pulkovo1995 = 6200,
        moDatum_Qatar = 6285,
        moDatum_Qatar1948 = 6286,
        moDatum_Qornoq = 6287,
        moDatum_SAD1969 = 6291,
        moDatum_SapperHill1943 = 6292,
        moDatum_Schwarzeck = 6293,
        moDatum_Segora = 6294,
        moDatum_Serindung = 6295,
        moDatum_Stockholm1938 = 6308,
        moDatum_Sudan = 6296,
        moDatum_Tananarive1925 = 6297,
        moDatum_Timbalai1948 = 6298,
        moDatum_TM65 = 6299,
        moDatum_TM75 = 6300,
        moDatum_Tokyo = 6301,
        moDatum_Trinidad1903 = 6302,
        moDatum_TrucialCoast1948 = 6303,
        moDatum_Voirol1875 = 6304,
        moDatum_VoirolUnifie1960 = 6305,
        moDatum_WGS1972 = 6322,
        moDatum_WGS1972BE = 6324,
        moDatum_WGS1984 = 6326,
        moDatum_Yacare = 6309,
        moDatum_Yoff = 6310,
        moDatum_Zanderij = 6311,
        moDatum_European1979 = 39201,
        moDatum_EverestBangladesh = 39202,
        moDatum_EverestIndiaNepal = 39203,
        moDatum_Hjorsey1955 = 39204,
        moDatum_HongKong1963 = 39205,
        moDatum_Oman = 39206,
        moDatum_SouthAsiaSingapore = 39207,
        moDatum_AyabelleLighthouse = 39208,
        moDatum_Bissau = 39209,
        moDatum_Dabola = 39210,
        moDatum_Point58 = 39211,
        moDatum_BeaconE1945 = 39212,
        moDatum_TernIsland1961 = 39213,
        moDatum_Astro1952 = 39214,
        moDatum_Bellevue = 39215,
        moDatum_Canton1966 = 39216,
        moDatum_ChathamIsland1971 = 39217,
        moDatum_DOS1968 = 39218,
        moDatum_EasterIsland1967 = 39219,
        moDatum_Guam1963 = 39220,
        moDatum_GUX1 = 39221,
        moDatum_JohnstonIsland1961 = 39222,
        /// <summary>
        /// moDatum_Kusaie1951 = 39259 is declared among the values 39222 to 39224, so the 39xxx
        /// band is not in declaration order either.
        /// </summary>
        moDatum_Kusaie1951 = 39259,
        moDatum_Midway1961 = 39224,
        moDatum_OldHawaiian = 39225,
        moDatum_Pitcairn1967 = 39226,
        moDatum_SantoDOS1965 = 39227,
        moDatum_VitiLevu1916 = 39228,
        moDatum_WakeEniwetok1960 = 39229,
        moDatum_WakeIsland1952 = 39230,
        moDatum_Anna1_1965 = 39231,
        moDatum_Gan1970 = 39232,
        moDatum_ISTS073_1969 = 39233,
        moDatum_KerguelenIsland1949 = 39234,
        moDatum_Reunion = 39235,
        moDatum_AntiguaIsland1943 = 39236,
        moDatum_AscensionIsland1958 = 39237,
        moDatum_DOS71_4 = 39238,
        moDatum_CapeCanaveral = 39239,
        moDatum_FortThomas1955 = 39240,
        moDatum_Graciosa1948 = 39241,
        moDatum_ISTS061_1968 = 39242,
        moDatum_LC5_1961 = 39243,
        moDatum_MontserratIsland1958 = 39244,
        moDatum_ObservMeteor1939 = 39245,
        moDatum_PicoDeLasNieves = 39246,
        moDatum_PortoSanto1936 = 39247,
        moDatum_PuertoRico = 39248,
        moDatum_SaoBraz = 39249,
        moDatum_SelvagemGrande1938 = 39250,
        moDatum_Tristan1968 = 39251,
        moDatum_Samoa1962 = 39252,
        moDatum_CampArea = 39253,
        moDatum_DeceptionIsland = 39254,
        moDatum_GunungSegara = 39255,
        moDatum_Indian1960 = 39256,
        moDatum_S42Hungary = 39257,
        moDatum_S_JTSK = 39258,
        moDatum_AlaskanIslands = 39260
    }

    /// <summary>
    /// new DataConnectionClass() activates the COM class with this Guid as its CLSID. Each member
    /// forwards to the native connection object, with string names marshalled as BSTRs and datasets
    /// returned as COM interfaces.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), DefaultMember("_Database"), ComImport, Guid("9BD6A64F-CE75-11D1-AF04-204C4F4F5020"), ClassInterface(ClassInterfaceType.None)]
    public class DataConnectionClass : IMoDataConnection, DataConnection
    {
        /// <summary>
        /// The getter and setter are separate extern calls under DispId 1, and each one marshals
        /// the string as a BSTR when it crosses to the native object.
        /// </summary>
        [DispId(1)]
        public virtual extern string Database { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.BStr)] set; }
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(12)]
        public virtual extern void Disconnect();
        /// <summary>
        /// Name is sent as a BSTR, TableDesc as an interface pointer, and HasZ and HasMeasure as
        /// VARIANTs. Because those last two are marked Optional, C# callers may omit them and the
        /// compiler then passes Type.Missing, which reaches COM as a missing-parameter VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(14)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GeoDataset AddGeoDataset([MarshalAs(UnmanagedType.BStr)] string Name, ShapeTypeConstants shapeType, [MarshalAs(UnmanagedType.Interface)] TableDesc TableDesc, [MarshalAs(UnmanagedType.Struct), Optional] object HasZ, [Optional, MarshalAs(UnmanagedType.Struct)] object HasMeasure);
        /// <summary>
        /// ClearConnectError takes no arguments and returns nothing, so any error state it clears
        /// lives inside the native object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(17)]
        public virtual extern void ClearConnectError();
        /// <summary>
        /// The dataset is looked up by its BSTR name, and the result comes back as a GeoDataset
        /// interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(13)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GeoDataset FindGeoDataset([MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// The result is typed only as an IDispatch object, so callers must cast it or use late
        /// binding to reach its members.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(16)][return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object FindCoordinateSystem([MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// The outcome comes back as a bool under DispId 11, so callers must test the return value
        /// to learn whether the connection succeeded.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        public virtual extern bool Connect();
        /// <summary>
        /// Like FindCoordinateSystem, this returns a bare IDispatch object for a BSTR name, so the
        /// caller decides how to bind to the result.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(18)][return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object FindArcInfoCoordinateSystem([MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// The dataset is named by a BSTR, and the bool result reports the outcome, so callers must
        /// check it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        public virtual extern bool DeleteGeoDataset([MarshalAs(UnmanagedType.BStr)] string Name);
    }
}
