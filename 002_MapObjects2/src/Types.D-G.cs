/*
 * Declares managed views of COM types from a mapping and geocoding component: enums whose numeric
 * values cross the COM boundary, and ComImport classes whose extern methods the runtime forwards
 * to a COM object created from each class Guid. No method has a managed body, and each call is
 * tied to the component member with the listed DispId. Results typed as object arrive as IDispatch
 * pointers, so callers cast them to the interface they expect. A get_ and set_ pair sharing one
 * DispId is the two halves of one indexed COM property. Guids, DispIds and enum values must match
 * the component exactly, so none may be renumbered or reordered.
 */
namespace MapObjects2
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System;
    
    
    /// <summary>
    /// Members take implicit values 0, 1 and 2 in declaration order, so moDragEnter is 0 and
    /// moDragOver is 2; inserting or reordering members would change what the component receives.
    /// </summary>
    [Guid("9BD6A643-CE75-11D1-AF04-204C4F4F5020")]
    public enum DragStateConstants
    {
        
        moDragEnter,
        
        moDragLeave,
        
        moDragOver,
    }
    
    /// <summary>
    /// The values 1 and 2 are single bits meant to be combined, but the enum has no [Flags]
    /// attribute, so moNoBackground | moClipToExtent yields 3, which matches no named member and
    /// prints as "3" from ToString.
    /// </summary>
    [Guid("9BD6A641-CE75-11D1-AF04-204C4F4F5020")]
    public enum DrawFlags
    {
        
        moNoBackground = 1,
        
        moClipToExtent = 2,
    }
    
    /// <summary>
    /// moEditNone is 0, so an uninitialized field of this type reads as moEditNone rather than as
    /// an edit state.
    /// </summary>
    [Guid("9BD6A647-CE75-11D1-AF04-204C4F4F5020")]
    public enum EditModeConstants
    {
        
        moEditNone,
        
        moEditInProgress,
        
        moEditAdd,
    }
    
    /// <summary>
    /// Because the class is ComImport, new EllipseClass() creates the COM object registered under
    /// this Guid and throws a COMException if no server is registered for it.
    /// </summary>
    [ComImport()]
    [Guid("9BD6A682-CE75-11D1-AF04-204C4F4F5020")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class EllipseClass : IMoEllipse, Ellipse
    {
        
        /// <summary>
        /// Point is passed as a COM interface pointer, so it must be an object that implements that
        /// interface, not a managed value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern bool IsPointIn([MarshalAs(UnmanagedType.Interface)] Point Point);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern void Offset(double deltaX, double deltaY);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(12)]
        public virtual extern void Inset(double deltaX, double deltaY);
        
        /// <summary>
        /// Union, Xor, Difference and Intersect share one shape: the other shape goes in as
        /// IDispatch, Extent is an optional VARIANT that callers may omit, and the result comes
        /// back as an untyped IDispatch object whose concrete shape type the signature does not
        /// fix.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(13)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Union([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional] [MarshalAs(UnmanagedType.Struct)] object Extent);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(14)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Xor([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional] [MarshalAs(UnmanagedType.Struct)] object Extent);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Difference([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional] [MarshalAs(UnmanagedType.Struct)] object Extent);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(16)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Intersect([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional] [MarshalAs(UnmanagedType.Struct)] object Extent);
        
        /// <summary>
        /// Buffer follows the same pattern with a distance instead of a second shape, so its result
        /// likewise needs a cast before use.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Buffer(double distance, [Optional] [MarshalAs(UnmanagedType.Struct)] object Extent);
    }
    
    /// <summary>
    /// The 34 members run contiguously from 0 (mgErrorNone) to 33 (mgErrorOutOfDiskSpace), with
    /// values set purely by position.
    /// </summary>
    [Guid("2637C6F1-0472-11D2-909C-00600826393D")]
    public enum EnhancedGeocodingErrorConstants
    {
        
        /// <summary>
        /// As value 0, mgErrorNone is also default(EnhancedGeocodingErrorConstants), so an unset
        /// error variable reads as no error.
        /// </summary>
        mgErrorNone,
        
        mgErrorUnknown,
        
        mgErrorInternal,
        
        mgErrorMatchRulesUnspecified,
        
        mgErrorIntersectionMatchRulesUnspecified,
        
        mgErrorStandardizerUnspecified,
        
        mgErrorStreetTableUnspecified,
        
        mgErrorStandardizationRulesUnspecified,
        
        mgErrorStandardizerInvalid,
        
        mgErrorCannotOpenMatchRules,
        
        mgErrorNoMatchVariables,
        
        mgErrorOutOfMemory,
        
        mgErrorMatchRulesSyntax,
        
        mgErrorMatchRulesWarningsTriggered,
        
        mgErrorNoCandidates,
        
        mgErrorTooManyHandlesAllocated,
        
        mgErrorNoAddressStandardized,
        
        mgErrorCannotAccessDatabase,
        
        mgErrorCannotOpenStandardizationRules,
        
        mgErrorStandardizationRulesProcessing,
        
        mgErrorCannotReadStandardizationRules,
        
        mgErrorCannotAccessAddressFile,
        
        mgErrorCannotWriteOutputDatabase,
        
        mgErrorMatchVariableKeyFieldUnspecified,
        
        mgErrorStreetTableIndexMissing,
        
        mgErrorRecordCountMismatch,
        
        mgErrorNoIndicesSpecified,
        
        mgErrorTooManyIndicesSpecified,
        
        mgErrorCorruptMetadataInformation,
        
        mgErrorMetadataTooLong,
        
        mgErrorKeyFieldNotFoundInDatabase,
        
        mgErrorQueryTooComplex,
        
        mgErrorNoQueries,
        
        /// <summary>
        /// This is value 33; adding a member anywhere above it would shift every later value away
        /// from what the component reports.
        /// </summary>
        mgErrorOutOfDiskSpace,
    }
    
    /// <summary>
    /// Only the indexed Value property and InvalidateIndex are declared on the class body; every
    /// other member reaches the object through its implemented interfaces.
    /// </summary>
    [ComImport()]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("356EF6C7-73E3-11D2-BF0D-0060082D41FB")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class EventRendererClass : IMoEventRenderer, EventRenderer
    {
        
        /// <summary>
        /// get_Value and set_Value both use DispId 17 and form one property indexed by a short, so
        /// an index is limited to the range -32768 to 32767.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(17)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_Value(short index);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(17)]
        public virtual extern void set_Value(short index, [MarshalAs(UnmanagedType.BStr)] string value);
        
        /// <summary>
        /// Unlike Value, this entry is addressed by a string key rather than by the numeric index.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern bool InvalidateIndex([MarshalAs(UnmanagedType.BStr)] string key);
    }
    
    /// <summary>
    /// The four modes are 0 to 3 in declaration order, with moExportEMF at 0 as the default.
    /// </summary>
    [Guid("9BD6A648-CE75-11D1-AF04-204C4F4F5020")]
    public enum ExportMapConstants
    {
        
        moExportEMF,
        
        moExportBMP,
        
        moExportClipboardEMF,
        
        moExportClipboardBMP,
    }
    
    /// <summary>
    /// Values are explicit and non-contiguous (0, 3, 5, 7, 8, 11, then 21 to 24), so code must
    /// compare against named members and cannot step through the types by incrementing or treat a
    /// value as a list position.
    /// </summary>
    [Guid("9BD6A667-CE75-11D1-AF04-204C4F4F5020")]
    public enum FieldTypeConstants
    {
        
        moNone = 0,
        
        moLong = 3,
        
        moDouble = 5,
        
        moDate = 7,
        
        moString = 8,
        
        moBoolean = 11,
        
        /// <summary>
        /// The geometry types occupy the separate run 21 to 24, so a check such as value &gt;=
        /// moPoint separates them from the scalar types listed above.
        /// </summary>
        moPoint = 21,
        
        moLine = 22,
        
        moPolygon = 23,
        
        moPoints = 24,
    }
    
    /// <summary>
    /// DefaultMember points at _Item, whose DispId 0 is the COM default-member id, so late-bound
    /// default access such as fields(x) resolves to _Item, while Item at DispId 2 is the named
    /// route; both return a typed Field.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [DefaultMember("_Item")]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("9BD6A65E-CE75-11D1-AF04-204C4F4F5020")]
    public class FieldsClass : IMoFields, Fields
    {
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Field Item([MarshalAs(UnmanagedType.Struct)] object Item);
        
        /// <summary>
        /// The hidden flag keeps _Item out of browsing tools; it takes the same VARIANT argument as
        /// Item, whose type the signature leaves open.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Field _Item([MarshalAs(UnmanagedType.Struct)] object Item);
    }
    
    /// <summary>
    /// The eleven styles run from 0 to 10 in declaration order, with moSolidFill at 0 as the
    /// default.
    /// </summary>
    [Guid("9BD6A669-CE75-11D1-AF04-204C4F4F5020")]
    public enum FillStyleConstants
    {
        
        moSolidFill,
        
        moTransparentFill,
        
        moHorizontalFill,
        
        moVerticalFill,
        
        moUpwardDiagonalFill,
        
        moDownwardDiagonalFill,
        
        moCrossFill,
        
        moDiagonalCrossFill,
        
        moLightGrayFill,
        
        moGrayFill,
        
        moDarkGrayFill,
    }
    
    /// <summary>
    /// Values start at 1, so default(FilterOrderConstants) is 0, which matches no named member;
    /// initialize such a field explicitly.
    /// </summary>
    [Guid("4284D561-05CE-11D2-AF3E-006097DA3688")]
    public enum FilterOrderConstants
    {
        
        moAttributeFirst = 1,
        
        moShapeFirst = 2,
        
        moOptimize = 3,
    }
    
    /// <summary>
    /// The class body adds Transform, Export and ReturnDescription; all other members come from its
    /// implemented interfaces.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("F9C06027-DA8D-11D1-AF16-006097DA3688")]
    public class GeoCoordSysClass : IMoGeoCoordSys, GeoCoordSys
    {
        
        /// <summary>
        /// Both the source coordinate system and the shape go in as untyped IDispatch objects, and
        /// the two trailing VARIANTs are optional, so a call can pass just the first two arguments;
        /// the transformed shape returns as object and needs a cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Transform([MarshalAs(UnmanagedType.IDispatch)] object FromCoordSys, [MarshalAs(UnmanagedType.IDispatch)] object FromShape, [Optional] [MarshalAs(UnmanagedType.Struct)] object DensificationTolerance, [Optional] [MarshalAs(UnmanagedType.Struct)] object GeoTransformation);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern void Export([MarshalAs(UnmanagedType.BStr)] string OutName);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(9)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ReturnDescription();
    }
    
    /// <summary>
    /// This mirrors FieldsClass, with _Item at DispId 0 as the default member, but both accessors
    /// return untyped IDispatch objects rather than a Field, so every element must be cast by the
    /// caller.
    /// </summary>
    [ComImport()]
    [ClassInterface(ClassInterfaceType.None)]
    [DefaultMember("_Item")]
    [Guid("9BD6A64D-CE75-11D1-AF04-204C4F4F5020")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class GeoDatasetsClass : IMoGeoDatasets, GeoDatasets
    {
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object Item);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object _Item([MarshalAs(UnmanagedType.Struct)] object Item);
    }
    
    /// <summary>
    /// MoveTo and Move are the only members on the class body, and both return nothing, so the new
    /// position must be read back through the object's interfaces.
    /// </summary>
    [ComImport()]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("9BD6A680-CE75-11D1-AF04-204C4F4F5020")]
    public class GeoEventClass : IMoGeoEvent, GeoEvent
    {
        
        /// <summary>
        /// Here MoveTo takes an absolute position and Move takes a relative offset.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern void MoveTo(double X, double Y);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern void Move(double X, double Y);
    }
    
    /// <summary>
    /// Parameters are read and written by key through one method pair taking a
    /// ParameterTypeConstants value, rather than through one property per parameter.
    /// </summary>
    [ComImport()]
    [Guid("F9C06036-DA8D-11D1-AF16-006097DA3688")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class GeoTransformationClass : IMoGeoTransformation, GeoTransformation
    {
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern void SetParameter(ParameterTypeConstants ParameterType, double ParameterValue);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern double GetParameter(ParameterTypeConstants ParameterType);
    }
    
    /// <summary>
    /// mgGeocodeFailed is 0 and the three success kinds are 1 to 3, so any value other than
    /// mgGeocodeFailed signals some form of match.
    /// </summary>
    [Guid("001D2830-6772-11D2-A831-006008E6C7E3")]
    public enum GeocodeSuccessConstants
    {
        
        mgGeocodeFailed,
        
        mgGeocodeSuccessSingleBest,
        
        mgGeocodeSuccessMultipleBest,
        
        mgGeocodeSuccessPartial,
    }
    
    /// <summary>
    /// Match variables, their field bindings, intersection links and batch bindings are all indexed
    /// properties split into get_ and set_ methods that share a DispId (26, 28 and 29); alongside
    /// them sit index maintenance, candidate generation and batch matching.
    /// </summary>
    [ComImport()]
    [Guid("2637C6F6-0472-11D2-909C-00600826393D")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class GeocoderClass : IMoGeocoder, Geocoder
    {
        
        /// <summary>
        /// Only a getter exists for DispId 25, so MatchVariable is read-only and addressed by a
        /// short position, while the field binding at DispId 26 is addressed by variable name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(25)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_MatchVariable(short index);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(26)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_MatchVariableField([MarshalAs(UnmanagedType.BStr)] string variable);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(26)]
        public virtual extern void set_MatchVariableField([MarshalAs(UnmanagedType.BStr)] string variable, [MarshalAs(UnmanagedType.BStr)] string value);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(16)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AddressLocation LocateCandidate(short index);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(27)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_IntersectionMatchVariable(short index);
        
        /// <summary>
        /// This property takes two keys, a variable name and a link group, and
        /// set_MatchVariableIntersectionLink must pass the same pair to write the value that this
        /// getter reads.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(28)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_MatchVariableIntersectionLink([MarshalAs(UnmanagedType.BStr)] string variable, LinkGroupConstants linkGroup);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(28)]
        public virtual extern void set_MatchVariableIntersectionLink([MarshalAs(UnmanagedType.BStr)] string variable, LinkGroupConstants linkGroup, [MarshalAs(UnmanagedType.BStr)] string value);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(29)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_BatchMatchVariableField([MarshalAs(UnmanagedType.BStr)] string variable);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(29)]
        public virtual extern void set_BatchMatchVariableField([MarshalAs(UnmanagedType.BStr)] string variable, [MarshalAs(UnmanagedType.BStr)] string value);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Strings ListIndices();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(18)]
        public virtual extern IndexStatusConstants IndexStatus();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(19)]
        public virtual extern bool EraseIndices();
        
        /// <summary>
        /// secondaryFieldName and indexType travel with the field name, so each call describes one
        /// complete index.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(20)]
        public virtual extern bool AddIndex([MarshalAs(UnmanagedType.BStr)] string FieldName, [MarshalAs(UnmanagedType.BStr)] string secondaryFieldName, IndexTypeConstants indexType);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(21)]
        public virtual extern bool BuildIndices(bool force);
        
        /// <summary>
        /// The outcome arrives as a GeocodeSuccessConstants value; compare it with mgGeocodeFailed
        /// rather than treating it as a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(22)]
        public virtual extern GeocodeSuccessConstants GenerateCandidates();
        
        /// <summary>
        /// All five inputs travel together in one call: the source table and its address field, the
        /// output connection, the new table name and the list of fields to copy; an int is
        /// returned.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(23)]
        public virtual extern int BatchMatch([MarshalAs(UnmanagedType.Interface)] Table addressTable, [MarshalAs(UnmanagedType.BStr)] string addressField, [MarshalAs(UnmanagedType.Interface)] DataConnection DataConnection, [MarshalAs(UnmanagedType.BStr)] string outputTableName, [MarshalAs(UnmanagedType.Interface)] Strings outputFields);
    }
}
