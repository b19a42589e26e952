/*
 * Declares the dispatch interfaces for a record field, a layer's drawing symbol and a text symbol,
 * plus the creatable class behind TextSymbol. Every property is bound by its DispId through
 * IDispatch. Each getter and setter is an InternalCall extern, so the runtime forwards the call to
 * the COM object and no C# body runs. TextSymbolClass repeats IMoTextSymbol's properties with the
 * same DispIds, so a call through the class or through either interface reaches the same entries.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MapObjects2
{
    /// <summary>
    /// One field of the current record. Value is a VARIANT: the shape object for the "shape"
    /// field, the attribute value for the others.
    /// </summary>
    [ComImport, Guid("C05D928C-94CC-47CA-8697-B549FAF7BDA0"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMoField
    {
        /// <summary>
        /// DispId 0 makes Value the object's default member, so late-bound code that reads the
        /// field without naming a property gets this value; Struct marshals it as a VARIANT in both
        /// directions.
        /// </summary>
        [DispId(0)]
        object Value { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Struct)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.Struct)] set; }
        /// <summary>
        /// Reads and writes the field as a BSTR string, alongside the VARIANT form of Value.
        /// </summary>
        [DispId(4)]
        string ValueAsString { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: MarshalAs(UnmanagedType.BStr)] set; }
    }

    /// <summary>
    /// The data a layer draws. No call reads its members.
    /// </summary>
    [ComImport, Guid("BE48C8FA-C9A0-4AB5-AD66-149683F073B0"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMoGeoDataset
    {
    }

    /// <summary>
    /// How a layer's shapes are drawn. Colours are OLE colours (0x00BBGGRR); Style is a fill,
    /// line or marker style constant according to the layer's shape type.
    /// </summary>
    [ComImport, Guid("5F1664DD-8BF8-49DD-A367-C176E9EEF371"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMoSymbol
    {
        /// <summary>
        /// Size is a 16-bit short, so values above 32767 cannot be passed.
        /// </summary>
        [DispId(1)]
        short Size { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Red sits in the lowest byte, so pure red is 0x000000FF and pure blue is 0x00FF0000. This
        /// is the reverse byte order of an ARGB value such as 0xFFFF0000 for red.
        /// </summary>
        [DispId(2)]
        uint Color { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: ComAliasName("stdole.OLE_COLOR")] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: ComAliasName("stdole.OLE_COLOR")] set; }
        [DispId(3)]
        short Style { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        [DispId(4)]
        bool Outline { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Uses the same 0x00BBGGRR layout as Color.
        /// </summary>
        [DispId(5)]
        uint OutlineColor { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: ComAliasName("stdole.OLE_COLOR")] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: ComAliasName("stdole.OLE_COLOR")] set; }
    }

    /// <summary>
    /// How DrawText draws: Color is an OLE colour, Height is in map units.
    /// </summary>
    [ComImport, Guid("F4459B68-ED63-4137-8939-88D996B27E76"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMoTextSymbol
    {
        [DispId(1)]
        uint Color { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: ComAliasName("stdole.OLE_COLOR")] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: ComAliasName("stdole.OLE_COLOR")] set; }
        /// <summary>
        /// Height is a double, unlike the short Size of IMoSymbol.
        /// </summary>
        [DispId(2)]
        double Height { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
    }

    /// <summary>
    /// FCanCreate marks the class as creatable, and its GUID is the class identifier that new
    /// TextSymbol() hands to COM through the CoClass attribute on TextSymbol.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("1D8F3E51-6B7A-4C2E-9A55-0C4E8F7B2D93"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class TextSymbolClass : IMoTextSymbol, TextSymbol
    {
        /// <summary>
        /// extern with InternalCall means the runtime supplies the body by calling the COM object;
        /// DispId 1 has to match IMoTextSymbol.Color so both routes reach the same entry.
        /// </summary>
        [DispId(1)]
        public virtual extern uint Color { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: ComAliasName("stdole.OLE_COLOR")] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][param: ComAliasName("stdole.OLE_COLOR")] set; }
        [DispId(2)]
        public virtual extern double Height { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }
    }
}
