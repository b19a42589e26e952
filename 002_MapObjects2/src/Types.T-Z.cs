/*
 * Declares managed wrappers for COM classes of the MapObjects2 library, along with integer enums
 * used as codes in its calls. Each class is a ComImport type whose Guid is its class id, so
 * constructing one with new asks COM to create the object. Its extern InternalCall methods have no
 * managed body: the runtime forwards each call to the COM object, and the DispId selects the
 * dispatch member. MarshalAs attributes fix how each argument and result crosses the boundary.
 */
namespace MapObjects2
{

    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so callers reach these
    /// members through IMoTrackingLayer or TrackingLayer. Events go in through AddEvent and come
    /// back out as GeoEvent through get_Event (by int index) or FindEvent (by tag string).
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("9BD6A67E-CE75-11D1-AF04-204C4F4F5020")]
    public class TrackingLayerClass : MapObjects2.IMoTrackingLayer, MapObjects2.TrackingLayer
    {

        /// <summary>
        /// Returns the event at the given index; SpecialName marks this as the getter of an indexed
        /// property on the COM interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern GeoEvent get_Event(int index);

        /// <summary>
        /// The index is the same int that get_Event takes, passed across unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern void RemoveEvent(int index);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern GeoEvent AddEvent([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object shape, int SymbolIndex);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern void ClearEvents();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern void Refresh(bool erase, [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object rect);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern GeoEvent FindEvent([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Tag);
    }

    /// <summary>
    /// The values are fixed codes, not ordinals, and they are neither contiguous nor in declaration
    /// order: GermanMeter (9031) directly follows Meter (9001). Do not step through them by
    /// incrementing or assume a range without checking each value.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("9B0F9E60-DDCF-11D1-AF16-006097DA3688")]
    public enum UnitConstants
    {

        moUnit_Meter = 9001,

        moUnit_GermanMeter = 9031,

        moUnit_Foot = 9002,

        moUnit_SurveyFoot = 9003,

        moUnit_AmericanFoot = 9004,

        moUnit_ClarkeFoot = 9005,

        moUnit_IndianFoot = 9006,

        moUnit_SearsFoot = 9032,

        moUnit_Link = 9007,

        moUnit_BenoitLink = 9008,

        moUnit_SearsLink = 9009,

        moUnit_BenoitChain = 9010,

        moUnit_SearsChain = 9011,

        moUnit_SearsYard = 9012,

        moUnit_IndianYard = 9013,

        moUnit_Fathom = 9014,

        moUnit_NauticalMile = 9030,

        /// <summary>
        /// The angle names start a second block at 9101. The length names above all lie between
        /// 9001 and 9032.
        /// </summary>
        moUnit_Radian = 9101,

        moUnit_Degree = 9102,

        moUnit_ArcMinute = 9103,

        moUnit_ArcSecond = 9104,

        moUnit_Grad = 9105,

        moUnit_Gon = 9106,

        /// <summary>
        /// The jump to 9109 leaves 9107 and 9108 unnamed. Casting those numbers yields a
        /// UnitConstants value that matches no member.
        /// </summary>
        moUnit_Microradian = 9109,
    }

    /// <summary>
    /// Follows the same COM creation and interface pattern as TrackingLayerClass.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.GuidAttribute("9BD6A671-CE75-11D1-AF04-204C4F4F5020")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class ValueMapRendererClass : MapObjects2.IMoValueMapRenderer, MapObjects2.ValueMapRenderer
    {

        /// <summary>
        /// The index is a short, and the result is marshaled as the Symbol interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Symbol get_Symbol(short index);
    }

    /// <summary>
    /// The values run 0 to 2, so default(WindowModeConstants) is moWindowed.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("639BBF41-5EAF-11D2-AF8E-006097DA3688")]
    public enum WindowModeConstants
    {

        moWindowed = 0,

        moOpaque = 1,

        moTransparent = 2,
    }

    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("0C8392E5-3CC4-11D2-8AF6-0060082D41FB")]
    public class ZRendererClass : MapObjects2.IMoZRenderer, MapObjects2.ZRenderer
    {

        /// <summary>
        /// Unlike ValueMapRendererClass.get_Symbol, this returns a plain object marshaled as
        /// IDispatch, so callers must cast the result themselves.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern object get_Symbol(short index);

        /// <summary>
        /// Both colors are OLE_COLOR values carried as uint. For a plain RGB color, red is the low
        /// byte, then green, then blue: 0x000000FF is red and 0x00FF0000 is blue.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern void RampColors([System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint startColor, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint endColor);
    }

    /// <summary>
    /// Numbering starts at 0, so an unset field of this type reads as moMaxZValue.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("CA6C8A50-40D5-11D2-8AFA-0060082D41FB")]
    public enum ZValueCalcConstants
    {

        moMaxZValue = 0,

        moMinZValue = 1,

        moMeanZValue = 2,
    }
}
