/*
 * Declares the dispatch event interface for the map control, plus one delegate type for each of
 * its fifteen events. The control raises an event through IDispatch by DispId, so a sink is found
 * by id and not by member order or name. Each delegate repeats the parameter list and marshaling
 * attributes of the interface member it shares a name with. This lets a managed handler receive
 * the same values the COM call carries.
 */
namespace MapObjects2 {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Dispatch-only event sink for the map control; the native side calls members by DispId, so
    /// each DispId must match the control's event table, and changing a DispId breaks that event.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("9BD6A64A-CE75-11D1-AF04-204C4F4F5020")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    public interface _DMapEvents {
        /// <summary>
        /// The negative DispIds from -600 to -607 are the standard OLE stock-event ids. X and Y are
        /// pixel coordinates, as the OLE_XPOS_PIXELS and OLE_YPOS_PIXELS aliases mark.
        /// </summary>
        [DispId(-605)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
        /// <summary>
        /// Members are listed out of id order, with -607 before -606. That is harmless for a
        /// dispatch-only interface, where no vtable slot order is used.
        /// </summary>
        [DispId(-607)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
        [DispId(-606)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
        /// <summary>
        /// KeyDown carries a key code plus the Shift state, while KeyPress below carries only the
        /// character code.
        /// </summary>
        [DispId(-602)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void KeyDown(short KeyCode, short Shift);
        [DispId(-603)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void KeyPress(short KeyAscii);
        /// <summary>
        /// The positive DispIds from 1 to 8 are the control's own events, not stock ones, so they
        /// must match its type library exactly.
        /// </summary>
        [DispId(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void DrawingCanceled();
        /// <summary>
        /// The device context comes in as an int through the OLE_HANDLE alias. The index is a short
        /// that names the layer about to be drawn.
        /// </summary>
        [DispId(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void BeforeLayerDraw(short index, [ComAliasName("stdole.OLE_HANDLE")] int hDC);
        /// <summary>
        /// The canceled flag reports whether drawing of this layer stopped early, and the same hDC
        /// is passed again.
        /// </summary>
        [DispId(3)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void AfterLayerDraw(short index, bool canceled, [ComAliasName("stdole.OLE_HANDLE")] int hDC);
        /// <summary>
        /// The tracking-layer events take only the device context, with no layer index.
        /// </summary>
        [DispId(4)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void AfterTrackingLayerDraw([ComAliasName("stdole.OLE_HANDLE")] int hDC);
        [DispId(5)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void BeforeTrackingLayerDraw([ComAliasName("stdole.OLE_HANDLE")] int hDC);
        [DispId(-600)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void Click();
        [DispId(-601)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void DblClick();
        /// <summary>
        /// The file names arrive as a late-bound IDispatch object, so a handler must reach its
        /// contents through dispatch calls.
        /// </summary>
        [DispId(6)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void DropFiles([MarshalAs(UnmanagedType.IDispatch)] object fileNames, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
        /// <summary>
        /// dropValid is passed by reference, so the value a handler writes is returned to the
        /// control. It carries the handler's answer on whether a drop at X, Y is valid.
        /// </summary>
        [DispId(7)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void DragFiles([MarshalAs(UnmanagedType.IDispatch)] object fileNames, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y, short state, ref bool dropValid);
        /// <summary>
        /// The index is a short, like the layer index in the draw events above.
        /// </summary>
        [DispId(8)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void DrawError(short index);
    }
    
    /// <summary>
    /// ComVisible(false) keeps these delegates out of any type library exported from this assembly.
    /// They exist only for managed handlers.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_AfterLayerDrawEventHandler(short index, bool canceled, [ComAliasName("stdole.OLE_HANDLE")] int hDC);
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_AfterTrackingLayerDrawEventHandler([ComAliasName("stdole.OLE_HANDLE")] int hDC);
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_BeforeLayerDrawEventHandler(short index, [ComAliasName("stdole.OLE_HANDLE")] int hDC);
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_BeforeTrackingLayerDrawEventHandler([ComAliasName("stdole.OLE_HANDLE")] int hDC);
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_ClickEventHandler();
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_DblClickEventHandler();
    
    /// <summary>
    /// The ref on dropValid must stay, or a handler's answer would not reach the interface member's
    /// by-reference parameter.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_DragFilesEventHandler([MarshalAs(UnmanagedType.IDispatch)] object fileNames, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y, short state, ref bool dropValid);
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_DrawErrorEventHandler(short index);
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_DrawingCanceledEventHandler();
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_DropFilesEventHandler([MarshalAs(UnmanagedType.IDispatch)] object fileNames, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_KeyDownEventHandler(short KeyCode, short Shift);
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_KeyPressEventHandler(short KeyAscii);
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
    
    [ComVisibleAttribute(false)]
    public delegate void _DMapEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
}
