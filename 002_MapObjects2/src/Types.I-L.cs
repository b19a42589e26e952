namespace MapObjects2
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///An wrapper for the IMoStrings interface</summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [DefaultMemberAttribute("_Item")]
    [GuidAttribute("9BD6A672-CE75-11D1-AF04-204C4F4F5020")]
    [ComImport()]
    public interface IMoStrings
    {
        [DispId(1)]
        int Count { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; }
        
        /// <summary>
        ///MapObjects wrapper method for Item</summary>
        [
        DispId(3)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        string Item([MarshalAs(UnmanagedType.Struct)] object Item);
        
        /// <summary>
        ///MapObjects wrapper method for Add</summary>
        [
        DispId(4)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Add([MarshalAs(UnmanagedType.BStr)] string @string);
        
        /// <summary>
        ///MapObjects wrapper method for Clear</summary>
        [
        DispId(5)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Clear();
        
        /// <summary>
        ///MapObjects wrapper method for Find</summary>
        [
        DispId(6)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Find([MarshalAs(UnmanagedType.BStr)] string itemName, [Optional()] [MarshalAs(UnmanagedType.Struct)] object startPos);
        
        /// <summary>
        ///MapObjects wrapper method for PopulateWithUnits</summary>
        [
        DispId(7)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PopulateWithUnits();
        
        /// <summary>
        ///MapObjects wrapper method for PopulateWithSpheroids</summary>
        [
        DispId(8)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PopulateWithSpheroids();
        
        /// <summary>
        ///MapObjects wrapper method for PopulateWithDatums</summary>
        [
        DispId(9)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PopulateWithDatums();
        
        /// <summary>
        ///MapObjects wrapper method for PopulateWithMeridians</summary>
        [
        DispId(10)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PopulateWithMeridians();
        
        /// <summary>
        ///MapObjects wrapper method for PopulateWithProjections</summary>
        [
        DispId(11)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PopulateWithProjections();
        
        /// <summary>
        ///MapObjects wrapper method for PopulateWithProjectedCoordSys</summary>
        [
        DispId(12)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PopulateWithProjectedCoordSys();
        
        /// <summary>
        ///MapObjects wrapper method for PopulateWithGeographicCoordSys</summary>
        [
        DispId(13)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PopulateWithGeographicCoordSys();
        
        /// <summary>
        ///MapObjects wrapper method for PopulateWithGeoTransformations</summary>
        [
        DispId(14)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PopulateWithGeoTransformations();
        
        /// <summary>
        ///MapObjects wrapper method for PopulateWithParameters</summary>
        [
        DispId(15)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PopulateWithParameters(MapObjects2.ProjectionConstants Projection);
        
        /// <summary>
        ///MapObjects wrapper method for _Item</summary>
        [
        DispId(0)]
        [
        TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        string _Item([MarshalAs(UnmanagedType.Struct)] object Item);
    }
    
    /// <summary>
    ///An wrapper for the IMoTable interface</summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [GuidAttribute("9BD6A685-CE75-11D1-AF04-204C4F4F5020")]
    [ComImport()]
    public interface IMoTable
    {
        /// <summary>
        ///MapObjects wrapper method for SearchExpression</summary>
        [
        DispId(7)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        MapObjects2.Recordset SearchExpression([MarshalAs(UnmanagedType.BStr)] string expression);
    }
    
    /// <summary>
    ///An wrapper for the IMoTableDesc interface</summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [GuidAttribute("9BD6A68A-CE75-11D1-AF04-204C4F4F5020")]
    [ComImport()]
    public interface IMoTableDesc
    {
        /// <summary>
        ///MapObjects wrapper method for FieldType</summary>
        [
        DispId(4)]
        [SpecialName]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        MapObjects2.FieldTypeConstants get_FieldType(short index);
        
        /// <summary>
        ///MapObjects wrapper method for FieldType</summary>
        [
        DispId(4)]
        [SpecialName]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_FieldType(short index, MapObjects2.FieldTypeConstants value);
        
        /// <summary>
        ///MapObjects wrapper method for FieldPrecision</summary>
        [
        DispId(5)]
        [SpecialName]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short get_FieldPrecision(short index);
        
        /// <summary>
        ///MapObjects wrapper method for FieldPrecision</summary>
        [
        DispId(5)]
        [SpecialName]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_FieldPrecision(short index, short value);
        
        /// <summary>
        ///MapObjects wrapper method for FieldLength</summary>
        [
        DispId(6)]
        [SpecialName]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short get_FieldLength(short index);
        
        /// <summary>
        ///MapObjects wrapper method for FieldLength</summary>
        [
        DispId(6)]
        [SpecialName]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_FieldLength(short index, short value);
        
        /// <summary>
        ///MapObjects wrapper method for FieldScale</summary>
        [
        DispId(7)]
        [SpecialName]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short get_FieldScale(short index);
        
        /// <summary>
        ///MapObjects wrapper method for FieldScale</summary>
        [
        DispId(7)]
        [SpecialName]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_FieldScale(short index, short value);
    }
    
    /// <summary>
    ///An wrapper for the IMoTrackingLayer interface</summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [GuidAttribute("9BD6A67D-CE75-11D1-AF04-204C4F4F5020")]
    [ComImport()]
    public interface IMoTrackingLayer
    {
        
        /// <summary>
        ///MapObjects wrapper method for Event</summary>
        [
        DispId(10)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        MapObjects2.GeoEvent get_Event(int index);
        
        /// <summary>
        ///MapObjects wrapper method for RemoveEvent</summary>
        [
        DispId(4)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveEvent(int index);
        
        /// <summary>
        ///MapObjects wrapper method for AddEvent</summary>
        [
        DispId(5)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        MapObjects2.GeoEvent AddEvent([MarshalAs(UnmanagedType.IDispatch)] object shape, int SymbolIndex);
        
        /// <summary>
        ///MapObjects wrapper method for ClearEvents</summary>
        [
        DispId(6)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ClearEvents();
        
        /// <summary>
        ///MapObjects wrapper method for Refresh</summary>
        [
        DispId(7)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Refresh(bool erase, [Optional()] [MarshalAs(UnmanagedType.Struct)] object rect);
        
        /// <summary>
        ///MapObjects wrapper method for FindEvent</summary>
        [
        DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        MapObjects2.GeoEvent FindEvent([MarshalAs(UnmanagedType.BStr)] string Tag);
    }
    
    /// <summary>
    ///An wrapper for the IMoValueMapRenderer interface</summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [GuidAttribute("9BD6A670-CE75-11D1-AF04-204C4F4F5020")]
    [ComImport()]
    public interface IMoValueMapRenderer
    {
        /// <summary>
        ///MapObjects wrapper method for Symbol</summary>
        [
        DispId(10)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        MapObjects2.Symbol get_Symbol(short index);
    }
    
    /// <summary>
    ///An wrapper for the IMoZRenderer interface</summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [GuidAttribute("0C8392E4-3CC4-11D2-8AF6-0060082D41FB")]
    [ComImport()]
    public interface IMoZRenderer
    {
        /// <summary>
        ///MapObjects wrapper method for Symbol</summary>
        [
        DispId(7)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object get_Symbol(short index);
        
        /// <summary>
        ///MapObjects wrapper method for RampColors</summary>
        [
        DispId(5)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RampColors([ComAliasName("stdole.OLE_COLOR")] uint startColor, [ComAliasName("stdole.OLE_COLOR")] uint endColor);
    }
    
    /// <summary>
    ///An wrapper for the LabelPlacer component</summary>
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [GuidAttribute("83259D45-4A42-11D2-AF7A-006097DA3688")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class LabelPlacerClass : IMoLabelPlacer, LabelPlacer
    {
        /// <summary>
        ///MapObjects wrapper method for Value</summary>
        [
        DispId(17)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.BStr)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern string get_Value(short index);
        
        /// <summary>
        ///MapObjects wrapper method for Value</summary>
        [
        DispId(17)]
        [SpecialName]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Value(short index, [MarshalAs(UnmanagedType.BStr)] string value);
    }
    
    /// <summary>
    ///An wrapper for the Layers component</summary>
    [DefaultMemberAttribute("_Item")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [GuidAttribute("9BD6A653-CE75-11D1-AF04-204C4F4F5020")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class LayersClass : IMoLayers, Layers
    {
        /// <summary>
        ///MapObjects wrapper method for Item</summary>
        [
        DispId(2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object Item([MarshalAs(UnmanagedType.Struct)] object index);
        
        /// <summary>
        ///MapObjects wrapper method for Add</summary>
        [
        DispId(3)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Add([MarshalAs(UnmanagedType.IDispatch)] object layer);
        
        /// <summary>
        ///MapObjects wrapper method for Remove</summary>
        [
        DispId(4)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove(short index);
        
        /// <summary>
        ///MapObjects wrapper method for Clear</summary>
        [
        DispId(5)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        
        /// <summary>
        ///MapObjects wrapper method for MoveTo</summary>
        [
        DispId(6)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void MoveTo(short fromIndex, short toIndex);
        
        /// <summary>
        ///MapObjects wrapper method for MoveToTop</summary>
        [
        DispId(7)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void MoveToTop(short index);
        
        /// <summary>
        ///MapObjects wrapper method for MoveToBottom</summary>
        [
        DispId(8)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void MoveToBottom(short index);
        
        /// <summary>
        ///MapObjects wrapper method for _Item</summary>
        [
        DispId(0)]
        [
        TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object _Item([MarshalAs(UnmanagedType.Struct)] object Item);
    }
    
    /// <summary>
    ///An wrapper for the Line component</summary>
    [DefaultMemberAttribute("_Parts")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [GuidAttribute("9BD6A664-CE75-11D1-AF04-204C4F4F5020")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class LineClass : IMoLine, Line
    {
        /// <summary>
        ///MapObjects wrapper method for Offset</summary>
        [
        DispId(6)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Offset(double deltaX, double deltaY);
        
        /// <summary>
        ///MapObjects wrapper method for DistanceTo</summary>
        [
        DispId(7)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern double DistanceTo([MarshalAs(UnmanagedType.IDispatch)] object shape);
        
        /// <summary>
        ///MapObjects wrapper method for GetCrossings</summary>
        [
        DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern MapObjects2.Points GetCrossings([MarshalAs(UnmanagedType.IDispatch)] object shape);
        
        /// <summary>
        ///MapObjects wrapper method for ReturnPointEvents</summary>
        [
        DispId(9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern MapObjects2.Points ReturnPointEvents(double Measure);
        
        /// <summary>
        ///MapObjects wrapper method for ReturnLineEvent</summary>
        [
        DispId(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern MapObjects2.Line ReturnLineEvent(double start, double end);
        
        /// <summary>
        ///MapObjects wrapper method for ReturnMeasure</summary>
        [
        DispId(11)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern double ReturnMeasure([MarshalAs(UnmanagedType.Interface)] MapObjects2.Point location);
        
        /// <summary>
        ///MapObjects wrapper method for UpdateMeasures</summary>
        [
        DispId(12)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UpdateMeasures();
        
        /// <summary>
        ///MapObjects wrapper method for SetMeasures</summary>
        [
        DispId(13)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetMeasures(double start, double end);
        
        /// <summary>
        ///MapObjects wrapper method for SetMeasuresAsLength</summary>
        [
        DispId(14)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetMeasuresAsLength();
        
        /// <summary>
        ///MapObjects wrapper method for OffsetMeasures</summary>
        [
        DispId(15)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OffsetMeasures(double Offset);
        
        /// <summary>
        ///MapObjects wrapper method for MultiplyMeasures</summary>
        [
        DispId(16)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void MultiplyMeasures(double factor);
        
        /// <summary>
        ///MapObjects wrapper method for Union</summary>
        [
        DispId(17)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object Union([MarshalAs(UnmanagedType.IDispatch)] object anotherLine, [Optional()] [MarshalAs(UnmanagedType.Struct)] object Extent);
        
        /// <summary>
        ///MapObjects wrapper method for Xor</summary>
        [
        DispId(18)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object Xor([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional()] [MarshalAs(UnmanagedType.Struct)] object Extent);
        
        /// <summary>
        ///MapObjects wrapper method for Difference</summary>
        [
        DispId(19)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object Difference([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional()] [MarshalAs(UnmanagedType.Struct)] object Extent);
        
        /// <summary>
        ///MapObjects wrapper method for Intersect</summary>
        [
        DispId(20)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object Intersect([MarshalAs(UnmanagedType.IDispatch)] object anotherShape, [Optional()] [MarshalAs(UnmanagedType.Struct)] object Extent);
        
        /// <summary>
        ///MapObjects wrapper method for Buffer</summary>
        [
        DispId(21)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [
        MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object Buffer(double distance, [Optional()] [MarshalAs(UnmanagedType.Struct)] object Extent);
    }
    
    /// <summary>
    ///An wrapper for the LayerTypeConstants enumeration</summary>
    [GuidAttribute("9BD6A654-CE75-11D1-AF04-204C4F4F5020")]
    public enum LayerTypeConstants
    {
        
        /// <summary>
        ///MapObjects wrapper value for moMapLayer</summary>
        moMapLayer = 0,
        
        /// <summary>
        ///MapObjects wrapper value for moImageLayer</summary>
        moImageLayer = 1,
    }
    
    /// <summary>
    ///An wrapper for the LineStyleConstants enumeration</summary>
    [GuidAttribute("9BD6A66B-CE75-11D1-AF04-204C4F4F5020")]
    public enum LineStyleConstants
    {
        
        /// <summary>
        ///MapObjects wrapper value for moSolidLine</summary>
        moSolidLine = 0,
        
        /// <summary>
        ///MapObjects wrapper value for moDashLine</summary>
        moDashLine = 1,
        
        /// <summary>
        ///MapObjects wrapper value for moDotLine</summary>
        moDotLine = 2,
        
        /// <summary>
        ///MapObjects wrapper value for moDashDotLine</summary>
        moDashDotLine = 3,
        
        /// <summary>
        ///MapObjects wrapper value for moDashDotDotLine</summary>
        moDashDotDotLine = 4,
    }
    
    /// <summary>
    ///An wrapper for the LinkGroupConstants enumeration</summary>
    [GuidAttribute("2637C6F2-0472-11D2-909C-00600826393D")]
    public enum LinkGroupConstants
    {
        
        /// <summary>
        ///MapObjects wrapper value for mgLinkPrimary</summary>
        mgLinkPrimary = 0,
        
        /// <summary>
        ///MapObjects wrapper value for mgLinkSecondary</summary>
        mgLinkSecondary = 1,
    }
    
    /// <summary>
    ///An wrapper for the IndexTypeConstants enumeration</summary>
    [GuidAttribute("001D2832-6772-11D2-A831-006008E6C7E3")]
    public enum IndexTypeConstants
    {
        
        /// <summary>
        ///MapObjects wrapper value for mgIndexTypeSoundex</summary>
        mgIndexTypeSoundex = 0,
        
        /// <summary>
        ///MapObjects wrapper value for mgIndexTypeNormal</summary>
        mgIndexTypeNormal = 1,
    }
    
    /// <summary>
    ///An wrapper for the IndexStatusConstants enumeration</summary>
    [GuidAttribute("001D2831-6772-11D2-A831-006008E6C7E3")]
    public enum IndexStatusConstants
    {
        
        /// <summary>
        ///MapObjects wrapper value for mgIndexNonexistant</summary>
        mgIndexNonexistant = 0,
        
        /// <summary>
        ///MapObjects wrapper value for mgIndexInvalid</summary>
        mgIndexInvalid = 1,
        
        /// <summary>
        ///MapObjects wrapper value for mgIndexUnreadable</summary>
        mgIndexUnreadable = 2,
        
        /// <summary>
        ///MapObjects wrapper value for mgIndexExists</summary>
        mgIndexExists = 3,
    }
}
