/*
 * Hosts a COM map control inside a Windows Forms form by deriving from AxHost and passing
 * properties, methods and events between .NET callers and the control's _DMap interface. Most
 * members follow one pattern: check that the ocx field has been filled by AttachInterfaces, throw
 * InvalidActiveXStateException if it has not, and otherwise forward the call unchanged. Events
 * travel the other way. CreateSink connects an AxMapEventMulticaster to the control's _DMapEvents
 * connection point, and the internal RaiseOn methods hand each notification to the delegates
 * stored by the matching event's add accessor. BackColor and Enabled differ because they also keep
 * the base Control value, so they work before the control exists.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using MapObjects2;

namespace AxMapObjects2
{
	/// <summary>
	/// DefaultEvent and DefaultProperty tell the forms designer which members to pick first: a
	/// handler for DrawingCanceled is created when the control is double-clicked, and _Layers is
	/// selected in the property grid. The Clsid attribute carries the same class id string that the
	/// constructor passes to AxHost, so a change to one must be matched in the other.
	/// </summary>
	[DefaultEvent("DrawingCanceled")]
	[DefaultProperty("_Layers")]
	[DesignTimeVisible(true)]
	[AxHost.Clsid("{9bd6a64b-ce75-11d1-af04-204c4f4f5020}")]
	public class AxMap : AxHost
	{	
		/// <summary>
		/// Typed COM interface of the live control, set only in AttachInterfaces. While it is null,
		/// every forwarding member throws InvalidActiveXStateException, and BackColor and Enabled
		/// fall back to the base Control values.
		/// </summary>
		private _DMap ocx;
	
		/// <summary>
		/// Sink object built in CreateSink with a reference to this control; the connection point
		/// delivers the control's _DMapEvents calls to it.
		/// </summary>
		private AxMapEventMulticaster eventMulticaster;
	
		/// <summary>
		/// Connection to the control's _DMapEvents connection point, made in CreateSink and
		/// released in DetachSink; it is kept so that the same connection can be disconnected
		/// later.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;
	
		/// <summary>
		/// Backing delegates for the public events below, one per event. Each holds null until a
		/// handler is added, and each is read only by its RaiseOn method, which skips the call
		/// while the field is null.
		/// </summary>
		private _DMapEvents_DrawErrorEventHandler drawError;
	
		private _DMapEvents_DragFilesEventHandler dragFiles;
	
		private _DMapEvents_DropFilesEventHandler dropFiles;
	
		private EventHandler dblClick;
	
		private EventHandler clickEvent;
	
		private _DMapEvents_BeforeTrackingLayerDrawEventHandler beforeTrackingLayerDraw;
	
		private _DMapEvents_AfterTrackingLayerDrawEventHandler afterTrackingLayerDraw;
	
		private _DMapEvents_AfterLayerDrawEventHandler afterLayerDraw;
	
		private _DMapEvents_BeforeLayerDrawEventHandler beforeLayerDraw;
	
		private EventHandler drawingCanceled;
	
		private _DMapEvents_KeyPressEventHandler keyPressEvent;
	
		private _DMapEvents_KeyDownEventHandler keyDownEvent;
	
		private _DMapEvents_MouseMoveEventHandler mouseMoveEvent;
	
		private _DMapEvents_MouseUpEventHandler mouseUpEvent;
	
		private _DMapEvents_MouseDownEventHandler mouseDownEvent;

		/// <summary>
		/// DispId gives the COM dispatch id used to reach the control's member. Browsable(false)
		/// hides this property from the property grid, and Hidden stops the designer from writing
		/// it into generated code, so it is used only at run time once the control is created.
		/// </summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(4)]
		public virtual Layers Layers
		{
			get
			{
				// ocx is null until AttachInterfaces has run, so reading this before the control
				// is created throws instead of returning a default value; every forwarding member
				// below uses the same check with its own name and invoke kind.
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Layers", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Layers;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Layers", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Layers = value;
			}
		}

		/// <summary>
		/// Returns and accepts the MapObjects2 Rectangle, written out in full because
		/// System.Drawing, also imported here, has its own Rectangle type.
		/// </summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(5)]
		public virtual MapObjects2.Rectangle Extent
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Extent", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Extent;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Extent", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Extent = value;
			}
		}

		/// <summary>
		/// Has the same get and set shape as Extent but is a separate dispatch member of the
		/// control.
		/// </summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(6)]
		public virtual MapObjects2.Rectangle FullExtent
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FullExtent", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.FullExtent;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FullExtent", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.FullExtent = value;
			}
		}

		/// <summary>
		/// Overrides Control.BackColor instead of hiding it, so code that treats this object as a
		/// plain Control still reaches the COM value. ComAliasName records that the COM side stores
		/// the color as an unsigned 32-bit OLE color, not as a Color.
		/// </summary>
		[Browsable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[ComAliasName("System.UInt32")]
		[DispId(-501)]
		public override Color BackColor
		{
			get
			{
				// Returns the control's own color only when the control exists and AxHost reports
				// its property state as valid; otherwise it gives the base Control value, so the
				// getter never throws. The OLE value is turned back into a Color, so 255 becomes
				// red 255, green 0, blue 0.
				if (ocx != null && PropsValid())
				{
					return GetColorFromOleColor(ocx.BackColor);
				}
				return base.BackColor;
			}
			set
			{
				// The base value is set first so that the Control side keeps the color even while
				// ocx is null; only then is the color converted and handed to the control, for
				// example Color.Red becomes the OLE value 255, with red in the low byte.
				base.BackColor = value;
				if (ocx != null)
				{
					ocx.BackColor = GetOleColorFromColor(value);
				}
			}
		}

		/// <summary>
		/// Passed through as a short; no range check is made here, and the value reaches the
		/// control as given.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(-504)]
		public virtual short BorderStyle
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.BorderStyle;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderStyle", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.BorderStyle = value;
			}
		}

		/// <summary>
		/// Bool forwarded both ways; nothing in this class reacts to it.
		/// </summary>
		[DispId(2)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool ScrollBars
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ScrollBars", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ScrollBars;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ScrollBars", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ScrollBars = value;
			}
		}

		/// <summary>
		/// Plain int forwarded to the control's member of the same name; nothing in this class
		/// reads or changes it.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(7)]
		public virtual int SecretIdentity
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("SecretIdentity", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.SecretIdentity;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("SecretIdentity", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.SecretIdentity = value;
			}
		}

		/// <summary>
		/// Enum value from the MapObjects2 type library, forwarded unchanged.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(8)]
		public virtual CancelActionConstants CancelAction
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("CancelAction", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.CancelAction;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("CancelAction", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.CancelAction = value;
			}
		}

		/// <summary>
		/// Returns whatever object the control hands back; this class keeps no reference, so each
		/// get asks the control again.
		/// </summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(9)]
		public virtual TrackingLayer TrackingLayer
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TrackingLayer", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.TrackingLayer;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TrackingLayer", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.TrackingLayer = value;
			}
		}

		/// <summary>
		/// DispId 0 is the COM default member, which DefaultProperty on the class also names. It
		/// forwards to the control's _Layers, separate from the Layers property at dispatch id 4,
		/// though both use the Layers type.
		/// </summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(0)]
		public virtual Layers _Layers
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("_Layers", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx._Layers;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("_Layers", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx._Layers = value;
			}
		}

		/// <summary>
		/// Int forwarded both ways; the wrapper neither counts refreshes nor changes the value.
		/// </summary>
		[DispId(10)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int RefreshCount
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("RefreshCount", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.RefreshCount;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("RefreshCount", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.RefreshCount = value;
			}
		}

		/// <summary>
		/// Follows the BackColor pattern. The getter falls back to base.Enabled when the control is
		/// absent or its properties are not valid, and the setter updates base.Enabled before the
		/// COM control.
		/// </summary>
		[Browsable(true)]
		[DispId(-514)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override bool Enabled
		{
			get
			{
				if (ocx != null && PropsValid())
				{
					return ocx.Enabled;
				}
				return base.Enabled;
			}
			set
			{
				base.Enabled = value;
				if (ocx != null)
				{
					ocx.Enabled = value;
				}
			}
		}

		/// <summary>
		/// The window handle is carried as a 32-bit int, as ComAliasName records, not as an IntPtr.
		/// It is forwarded both ways like the other properties.
		/// </summary>
		[DispId(-515)]
		[ComAliasName("System.Int32")]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int hWnd
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.hWnd;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.hWnd = value;
			}
		}

		/// <summary>
		/// Enum forwarded unchanged, both ways.
		/// </summary>
		[DispId(-520)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual AppearanceConstants Appearance
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Appearance", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Appearance;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Appearance", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Appearance = value;
			}
		}

		/// <summary>
		/// Double forwarded unchanged; no check against zero or negative values is made here.
		/// </summary>
		[DispId(1)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual double MinWidth
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MinWidth", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.MinWidth;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MinWidth", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.MinWidth = value;
			}
		}

		/// <summary>
		/// Enum forwarded unchanged; it is separate from Control.Cursor, which this class does not
		/// change.
		/// </summary>
		[DispId(11)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MousePointerConstants MousePointer
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.MousePointer;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.MousePointer = value;
			}
		}

		/// <summary>
		/// Bool forwarded both ways with no local state.
		/// </summary>
		[DispId(3)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool FullRedrawOnPan
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FullRedrawOnPan", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.FullRedrawOnPan;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FullRedrawOnPan", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.FullRedrawOnPan = value;
			}
		}

		/// <summary>
		/// Typed as object because the COM member is untyped. Callers must cast the result, and the
		/// setter passes any object on to the control without checking its type.
		/// </summary>
		[DispId(12)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual object CoordinateSystem
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("CoordinateSystem", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.CoordinateSystem;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("CoordinateSystem", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.CoordinateSystem = value;
			}
		}

		/// <summary>
		/// Int forwarded both ways with no bounds check here.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(13)]
		public virtual int MaxFileBuffer
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MaxFileBuffer", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.MaxFileBuffer;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MaxFileBuffer", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.MaxFileBuffer = value;
			}
		}

		[DispId(14)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual WindowModeConstants WindowMode
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("WindowMode", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.WindowMode;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("WindowMode", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.WindowMode = value;
			}
		}

		/// <summary>
		/// Double forwarded unchanged; this class does not convert units or wrap the angle.
		/// </summary>
		[DispId(15)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual double RotationAngle
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("RotationAngle", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.RotationAngle;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("RotationAngle", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.RotationAngle = value;
			}
		}

		/// <summary>
		/// Untyped like CoordinateSystem, so the result needs a cast and the setter does no type
		/// check.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(16)]
		public virtual object VisibleRegion
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("VisibleRegion", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.VisibleRegion;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("VisibleRegion", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.VisibleRegion = value;
			}
		}

		/// <summary>
		/// Events use explicit accessors over private fields, not field-like events, and the
		/// RaiseOn methods read those fields. Synchronized locks this instance during add and
		/// remove, so two threads adding handlers at once cannot lose one.
		/// </summary>
		public event _DMapEvents_DrawErrorEventHandler DrawError
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				// Delegate.Combine with a null field returns the new handler itself. If handlers A
				// and then B are added, the field holds A followed by B, and a raise calls A
				// before B.
				drawError = (_DMapEvents_DrawErrorEventHandler)Delegate.Combine(drawError, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				// Delegate.Remove takes out the last matching entry. Removing both A and B leaves
				// null, so RaiseOnDrawError then does nothing. Removing a handler that was never
				// added leaves the field as it was.
				drawError = (_DMapEvents_DrawErrorEventHandler)Delegate.Remove(drawError, value);
			}
		}

		public event _DMapEvents_DragFilesEventHandler DragFiles
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				dragFiles = (_DMapEvents_DragFilesEventHandler)Delegate.Combine(dragFiles, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				dragFiles = (_DMapEvents_DragFilesEventHandler)Delegate.Remove(dragFiles, value);
			}
		}

		public event _DMapEvents_DropFilesEventHandler DropFiles
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				dropFiles = (_DMapEvents_DropFilesEventHandler)Delegate.Combine(dropFiles, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				dropFiles = (_DMapEvents_DropFilesEventHandler)Delegate.Remove(dropFiles, value);
			}
		}

		/// <summary>
		/// Kept apart from Control.DoubleClick; this event fires only through RaiseOnDblClick, with
		/// the plain EventHandler signature.
		/// </summary>
		public event EventHandler DblClick
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				dblClick = (EventHandler)Delegate.Combine(dblClick, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				dblClick = (EventHandler)Delegate.Remove(dblClick, value);
			}
		}

		/// <summary>
		/// Named ClickEvent so it does not clash with Control.Click; only RaiseOnClickEvent invokes
		/// it.
		/// </summary>
		public event EventHandler ClickEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				clickEvent = (EventHandler)Delegate.Combine(clickEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				clickEvent = (EventHandler)Delegate.Remove(clickEvent, value);
			}
		}

		public event _DMapEvents_BeforeTrackingLayerDrawEventHandler BeforeTrackingLayerDraw
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				beforeTrackingLayerDraw = (_DMapEvents_BeforeTrackingLayerDrawEventHandler)Delegate.Combine(beforeTrackingLayerDraw, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				beforeTrackingLayerDraw = (_DMapEvents_BeforeTrackingLayerDrawEventHandler)Delegate.Remove(beforeTrackingLayerDraw, value);
			}
		}

		public event _DMapEvents_AfterTrackingLayerDrawEventHandler AfterTrackingLayerDraw
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				afterTrackingLayerDraw = (_DMapEvents_AfterTrackingLayerDrawEventHandler)Delegate.Combine(afterTrackingLayerDraw, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				afterTrackingLayerDraw = (_DMapEvents_AfterTrackingLayerDrawEventHandler)Delegate.Remove(afterTrackingLayerDraw, value);
			}
		}

		public event _DMapEvents_AfterLayerDrawEventHandler AfterLayerDraw
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				afterLayerDraw = (_DMapEvents_AfterLayerDrawEventHandler)Delegate.Combine(afterLayerDraw, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				afterLayerDraw = (_DMapEvents_AfterLayerDrawEventHandler)Delegate.Remove(afterLayerDraw, value);
			}
		}

		public event _DMapEvents_BeforeLayerDrawEventHandler BeforeLayerDraw
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				beforeLayerDraw = (_DMapEvents_BeforeLayerDrawEventHandler)Delegate.Combine(beforeLayerDraw, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				beforeLayerDraw = (_DMapEvents_BeforeLayerDrawEventHandler)Delegate.Remove(beforeLayerDraw, value);
			}
		}

		/// <summary>
		/// This is also the class's DefaultEvent, so it is the handler the designer creates on a
		/// double-click.
		/// </summary>
		public event EventHandler DrawingCanceled
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				drawingCanceled = (EventHandler)Delegate.Combine(drawingCanceled, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				drawingCanceled = (EventHandler)Delegate.Remove(drawingCanceled, value);
			}
		}

		/// <summary>
		/// Separate from Control.KeyPress and with its own handler type; the key data arrives in a
		/// _DMapEvents_KeyPressEvent, not in KeyPressEventArgs.
		/// </summary>
		public event _DMapEvents_KeyPressEventHandler KeyPressEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				keyPressEvent = (_DMapEvents_KeyPressEventHandler)Delegate.Combine(keyPressEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				keyPressEvent = (_DMapEvents_KeyPressEventHandler)Delegate.Remove(keyPressEvent, value);
			}
		}

		public event _DMapEvents_KeyDownEventHandler KeyDownEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				keyDownEvent = (_DMapEvents_KeyDownEventHandler)Delegate.Combine(keyDownEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				keyDownEvent = (_DMapEvents_KeyDownEventHandler)Delegate.Remove(keyDownEvent, value);
			}
		}

		/// <summary>
		/// These three mouse events carry the control's own event objects and are independent of
		/// Control.MouseMove, MouseUp and MouseDown.
		/// </summary>
		public event _DMapEvents_MouseMoveEventHandler MouseMoveEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				mouseMoveEvent = (_DMapEvents_MouseMoveEventHandler)Delegate.Combine(mouseMoveEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				mouseMoveEvent = (_DMapEvents_MouseMoveEventHandler)Delegate.Remove(mouseMoveEvent, value);
			}
		}

		public event _DMapEvents_MouseUpEventHandler MouseUpEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				mouseUpEvent = (_DMapEvents_MouseUpEventHandler)Delegate.Combine(mouseUpEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				mouseUpEvent = (_DMapEvents_MouseUpEventHandler)Delegate.Remove(mouseUpEvent, value);
			}
		}

		public event _DMapEvents_MouseDownEventHandler MouseDownEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				mouseDownEvent = (_DMapEvents_MouseDownEventHandler)Delegate.Combine(mouseDownEvent, value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				mouseDownEvent = (_DMapEvents_MouseDownEventHandler)Delegate.Remove(mouseDownEvent, value);
			}
		}

		/// <summary>
		/// AxHost uses the class id string to create the COM control later; it must match the Clsid
		/// attribute on the class.
		/// </summary>
		public AxMap()
			: base("9bd6a64b-ce75-11d1-af04-204c4f4f5020")
		{
			// Registers AboutBox with AxHost so the host can offer the control's about dialog;
			// AboutBox itself throws if the control has not been created.
			SetAboutBoxDelegate(AboutBox);
		}

		public virtual void AboutBox()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.AboutBox();
		}

		/// <summary>
		/// The licence code string is passed as given and is neither checked nor stored in this
		/// class; EnableTIFFLZW below works the same way.
		/// </summary>
		public virtual void EnableGIF(string licenseCode)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("EnableGIF", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.EnableGIF(licenseCode);
		}

		public virtual void EnableTIFFLZW(string licenseCode)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("EnableTIFFLZW", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.EnableTIFFLZW(licenseCode);
		}

		/// <summary>
		/// Each WrapperN method forwards to the method of the same name on the control and returns
		/// its object of the declared type unchanged. Like the other members, each throws when ocx
		/// is null, and this class adds nothing to the results.
		/// </summary>
		public virtual EventRenderer Wrapper46()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper46", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper46();
		}

		public virtual LabelPlacer Wrapper45()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper45", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper45();
		}

		public virtual ChartRenderer Wrapper44()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper44", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper44();
		}

		public virtual GroupRenderer Wrapper43()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper43", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper43();
		}

		public virtual ZRenderer Wrapper42()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper42", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper42();
		}

		public virtual Geocoder Wrapper41()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper41", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper41();
		}

		public virtual Standardizer Wrapper40()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper40", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper40();
		}

		public virtual GeoTransformation Wrapper39()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper39", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper39();
		}

		public virtual PrimeMeridian Wrapper38()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper38", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper38();
		}

		public virtual Spheroid Wrapper37()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper37", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper37();
		}

		public virtual Datum Wrapper36()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper36", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper36();
		}

		public virtual Unit Wrapper35()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper35", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper35();
		}

		public virtual GeoCoordSys Wrapper34()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper34", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper34();
		}

		public virtual ProjCoordSys Wrapper33()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper33", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper33();
		}

		public virtual Projection Wrapper32()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper32", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper32();
		}

		public virtual Parts Wrapper31()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper31", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper31();
		}

		public virtual PlaceLocator Wrapper30()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper30", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper30();
		}

		public virtual AddressLocation Wrapper29()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper29", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper29();
		}

		public virtual TableDesc Wrapper28()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper28", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper28();
		}

		public virtual TextSymbol Wrapper27()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper27", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper27();
		}

		public virtual Table Wrapper26()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper26", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper26();
		}

		public virtual ImageLayer Wrapper25()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper25", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper25();
		}

		public virtual Ellipse Wrapper24()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper24", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper24();
		}

		public virtual GeoEvent Wrapper23()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper23", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper23();
		}

		public virtual TrackingLayer Wrapper22()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper22", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper22();
		}

		public virtual LabelRenderer Wrapper21()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper21", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper21();
		}

		public virtual DotDensityRenderer Wrapper20()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper20", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper20();
		}

		public virtual ClassBreaksRenderer Wrapper19()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper19", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper19();
		}

		public virtual Statistics Wrapper18()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper18", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper18();
		}

		public virtual Strings Wrapper17()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper17", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper17();
		}

		public virtual ValueMapRenderer Wrapper16()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper16", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper16();
		}

		public virtual Symbol Wrapper15()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper15", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper15();
		}

		public virtual Points Wrapper14()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper14", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper14();
		}

		public virtual Line Wrapper13()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper13", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper13();
		}

		public virtual Polygon Wrapper12()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper12", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper12();
		}

		public virtual Field Wrapper11()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper11", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper11();
		}

		public virtual Fields Wrapper10()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper10", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper10();
		}

		/// <summary>
		/// Qualified as MapObjects2.Point because System.Drawing.Point is also in scope.
		/// </summary>
		public virtual MapObjects2.Point Wrapper9()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper9", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper9();
		}

		public virtual Recordset Wrapper8()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper8", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper8();
		}

		public virtual MapObjects2.Rectangle Wrapper7()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper7", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper7();
		}

		public virtual MapLayer Wrapper6()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper6", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper6();
		}

		public virtual Layers Wrapper5()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper5", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper5();
		}

		public virtual GeoDataset Wrapper4()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper4", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper4();
		}

		public virtual DataConnection Wrapper3()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper3", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper3();
		}

		public virtual GeoDatasets Wrapper2()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Wrapper2", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Wrapper2();
		}

		/// <summary>
		/// Takes the MapObjects2 Rectangle and forwards it; no null check is made here.
		/// </summary>
		public virtual void RefreshRect(MapObjects2.Rectangle rect)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("RefreshRect", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.RefreshRect(rect);
		}

		/// <summary>
		/// drawFlags is optional. When a C# caller leaves it out, the compiler passes Type.Missing
		/// for the object parameter, and that value is forwarded so the COM side sees the argument
		/// as omitted. hDC is a device context handle carried as a 32-bit int.
		/// </summary>
		public virtual void OutputMap2(int hDC, int x, int y, int width, int height, [Optional] object drawFlags)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("OutputMap2", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.OutputMap2(hDC, x, y, width, height, drawFlags);
		}

		/// <summary>
		/// useSourceDepth is optional in the same way as drawFlags in OutputMap2. exportType,
		/// outputFile and scaleFactor go to the control without checks here.
		/// </summary>
		public virtual void ExportMap2(ExportMapConstants exportType, string outputFile, double scaleFactor, [Optional] object useSourceDepth)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ExportMap2", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.ExportMap2(exportType, outputFile, scaleFactor, useSourceDepth);
		}

		/// <summary>
		/// index is a 16-bit short, so values above 32767 cannot be expressed. rect is optional and
		/// untyped, and it is forwarded as received.
		/// </summary>
		public virtual void RefreshLayer(short index, [Optional] object rect)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("RefreshLayer", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.RefreshLayer(index, rect);
		}

		/// <summary>
		/// The coordinates are doubles passed straight through; the wrapper does no conversion of
		/// its own.
		/// </summary>
		public virtual void CenterAt(double x, double y)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("CenterAt", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.CenterAt(x, y);
		}

		/// <summary>
		/// scaleFactor is forwarded unchanged, including zero or negative values.
		/// </summary>
		public virtual void CopyMap(double scaleFactor)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("CopyMap", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.CopyMap(scaleFactor);
		}

		public virtual void ExportMap(ExportMapConstants exportType, string outputFile, double scaleFactor)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ExportMap", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.ExportMap(exportType, outputFile, scaleFactor);
		}

		/// <summary>
		/// All three arguments are forwarded as given.
		/// </summary>
		public virtual void PrintMap(string docName, string outputFile, bool landscapeOrientation)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("PrintMap", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.PrintMap(docName, outputFile, landscapeOrientation);
		}

		/// <summary>
		/// Takes the device context handle as a 32-bit int, like OutputMap2, which adds position,
		/// size and optional flags.
		/// </summary>
		public virtual void OutputMap(int hDC)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("OutputMap", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.OutputMap(hDC);
		}

		/// <summary>
		/// The Track methods return whatever shape object the control produces; the wrapper adds no
		/// checks on the result.
		/// </summary>
		public virtual Polygon TrackPolygon()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("TrackPolygon", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TrackPolygon();
		}

		/// <summary>
		/// Returns a float for a double input, so the result can hold fewer significant digits than
		/// the argument; ToMapDistance goes the other way, from float to double.
		/// </summary>
		public virtual float FromMapDistance(double distance)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FromMapDistance", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.FromMapDistance(distance);
		}

		public virtual double ToMapDistance(float distance)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ToMapDistance", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.ToMapDistance(distance);
		}

		/// <summary>
		/// x and y are ref, so the values the control writes are copied back into the caller's
		/// variables when the call returns.
		/// </summary>
		public virtual void FromMapPoint(MapObjects2.Point point, ref float x, ref float y)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FromMapPoint", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.FromMapPoint(point, ref x, ref y);
		}

		public virtual MapObjects2.Rectangle TrackRectangle()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("TrackRectangle", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TrackRectangle();
		}

		public virtual Line TrackLine()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("TrackLine", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TrackLine();
		}

		public virtual Ellipse TrackCircle()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("TrackCircle", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TrackCircle();
		}

		/// <summary>
		/// shape is untyped, so any object reaches the control, while symbol must be a TextSymbol.
		/// DrawShape below takes the same untyped shape with a Symbol.
		/// </summary>
		public virtual void DrawText(string text, object shape, TextSymbol symbol)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("DrawText", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.DrawText(text, shape, symbol);
		}

		public virtual void DrawShape(object shape, Symbol symbol)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("DrawShape", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.DrawShape(shape, symbol);
		}

		/// <summary>
		/// Control already has a Refresh method, and calling Refresh on this object runs that one;
		/// this method is the member that reaches the control's own Refresh.
		/// </summary>
		public virtual void CtlRefresh()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("CtlRefresh", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.Refresh();
		}

		/// <summary>
		/// nTimes is a 16-bit short forwarded unchanged.
		/// </summary>
		public virtual void FlashShape(object shape, short nTimes)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FlashShape", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.FlashShape(shape, nTimes);
		}

		/// <summary>
		/// Takes float x and y and returns the control's MapObjects2.Point; FromMapPoint goes the
		/// other way, handing back floats through ref arguments.
		/// </summary>
		public virtual MapObjects2.Point ToMapPoint(float x, float y)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ToMapPoint", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.ToMapPoint(x, y);
		}

		/// <summary>
		/// Forwarded with no arguments; any change to Extent comes from the control, not from this
		/// class.
		/// </summary>
		public virtual void Pan()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Pan", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.Pan();
		}

		/// <summary>
		/// AxHost calls this override to hook up events. It builds the sink first, because the
		/// cookie needs both the control in ocx and an object to receive the _DMapEvents calls.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				// The multicaster receives this control as its argument, and it must exist before
				// the cookie because the connection uses it as the target.
				this.eventMulticaster = new AxMapEventMulticaster(this);
				// ConnectionPointCookie connects the sink to the control's connection point for
				// the _DMapEvents interface at construction time; the cookie is kept so that
				// DetachSink can undo exactly this connection.
				this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(_DMapEvents));
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Releases the connection made in CreateSink so the control stops calling the sink.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				// Disconnect acts on the cookie stored by CreateSink, so the field must still hold
				// that value when this runs.
				this.cookie.Disconnect();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// AxHost calls this once it has created the control; it fills the ocx field that nearly
		/// every member checks.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				// GetOcx returns the created COM object, and the cast gives the typed _DMap
				// interface used by the forwarding members.
				this.ocx = (_DMap)base.GetOcx();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// The RaiseOn methods are internal, so code within this assembly can call them, and they
		/// are the only places in this class that invoke the stored delegates. Each checks its
		/// field for null first, so an event with no handlers is ignored.
		/// </summary>
		internal void RaiseOnDrawError(object sender, _DMapEvents_DrawErrorEvent e)
		{
			if (this.drawError != null)
			{
				// Invoke runs every handler in the order they were added and passes sender and the
				// control's event object on unchanged.
				drawError.Invoke(sender, e);
			}
		}

		internal void RaiseOnDragFiles(object sender, _DMapEvents_DragFilesEvent e)
		{
			if (this.dragFiles != null)
			{
				dragFiles.Invoke(sender, e);
			}
		}

		internal void RaiseOnDropFiles(object sender, _DMapEvents_DropFilesEvent e)
		{
			if (this.dropFiles != null)
			{
				dropFiles.Invoke(sender, e);
			}
		}

		/// <summary>
		/// The EventHandler events are called directly rather than through Invoke, with the same
		/// effect.
		/// </summary>
		internal void RaiseOnDblClick(object sender, EventArgs e)
		{
			if (this.dblClick != null)
			{
				dblClick(sender, e);
			}
		}

		internal void RaiseOnClickEvent(object sender, EventArgs e)
		{
			if (this.clickEvent != null)
			{
				clickEvent(sender, e);
			}
		}

		internal void RaiseOnBeforeTrackingLayerDraw(object sender, _DMapEvents_BeforeTrackingLayerDrawEvent e)
		{
			if (this.beforeTrackingLayerDraw != null)
			{
				beforeTrackingLayerDraw.Invoke(sender, e);
			}
		}

		internal void RaiseOnAfterTrackingLayerDraw(object sender, _DMapEvents_AfterTrackingLayerDrawEvent e)
		{
			if (this.afterTrackingLayerDraw != null)
			{
				afterTrackingLayerDraw.Invoke(sender, e);
			}
		}

		internal void RaiseOnAfterLayerDraw(object sender, _DMapEvents_AfterLayerDrawEvent e)
		{
			if (this.afterLayerDraw != null)
			{
				afterLayerDraw.Invoke(sender, e);
			}
		}

		internal void RaiseOnBeforeLayerDraw(object sender, _DMapEvents_BeforeLayerDrawEvent e)
		{
			if (this.beforeLayerDraw != null)
			{
				beforeLayerDraw.Invoke(sender, e);
			}
		}

		/// <summary>
		/// Handlers of this event receive only sender and an EventArgs, with no event object from
		/// the control.
		/// </summary>
		internal void RaiseOnDrawingCanceled(object sender, EventArgs e)
		{
			if (this.drawingCanceled != null)
			{
				drawingCanceled(sender, e);
			}
		}

		internal void RaiseOnKeyPressEvent(object sender, _DMapEvents_KeyPressEvent e)
		{
			if (this.keyPressEvent != null)
			{
				keyPressEvent.Invoke(sender, e);
			}
		}

		internal void RaiseOnKeyDownEvent(object sender, _DMapEvents_KeyDownEvent e)
		{
			if (this.keyDownEvent != null)
			{
				keyDownEvent.Invoke(sender, e);
			}
		}

		internal void RaiseOnMouseMoveEvent(object sender, _DMapEvents_MouseMoveEvent e)
		{
			if (this.mouseMoveEvent != null)
			{
				mouseMoveEvent.Invoke(sender, e);
			}
		}

		internal void RaiseOnMouseUpEvent(object sender, _DMapEvents_MouseUpEvent e)
		{
			if (this.mouseUpEvent != null)
			{
				mouseUpEvent.Invoke(sender, e);
			}
		}

		/// <summary>
		/// Same pattern as the other mouse events: a null check, then every handler in order with
		/// the control's event object.
		/// </summary>
		internal void RaiseOnMouseDownEvent(object sender, _DMapEvents_MouseDownEvent e)
		{
			if (this.mouseDownEvent != null)
			{
				mouseDownEvent.Invoke(sender, e);
			}
		}
	}
}
