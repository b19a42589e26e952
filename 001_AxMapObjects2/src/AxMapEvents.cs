/*
 * Turns the control's _DMapEvents callbacks into .NET events raised on AxMap.
 * AxMapEventMulticaster is the sink object. Each of its interface methods packs the COM arguments
 * into a new argument object of the matching class. It then passes that object, with the owning
 * AxMap as sender, to the corresponding RaiseOn method of that AxMap. Only DragFiles reads
 * anything back from its argument object after raising, so in every other event a handler's
 * changes to the fields never reach the control.
 */
using System;
using MapObjects2;

namespace AxMapObjects2
{
	/// <summary>
	/// The arguments of the control's events, one class an event, with the control's own
	/// argument names as public fields.
	/// </summary>
	public class _DMapEvents_MouseDownEvent
	{
		/// <summary>
		/// button and shift are the 16-bit values the control passed, stored unchanged; nothing
		/// here maps them to .NET mouse buttons or key modifiers.
		/// </summary>
		public short button;
		public short shift;
		/// <summary>
		/// x and y are copied exactly as the control reported them, with no conversion of units or
		/// origin.
		/// </summary>
		public int x;
		public int y;

		public _DMapEvents_MouseDownEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	public class _DMapEvents_MouseUpEvent
	{
		public short button;
		public short shift;
		public int x;
		public int y;

		public _DMapEvents_MouseUpEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	public class _DMapEvents_MouseMoveEvent
	{
		public short button;
		public short shift;
		public int x;
		public int y;

		public _DMapEvents_MouseMoveEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	public class _DMapEvents_KeyDownEvent
	{
		/// <summary>
		/// keyCode and shift keep the control's 16-bit values and are not turned into a .NET key
		/// enumeration.
		/// </summary>
		public short keyCode;
		public short shift;

		public _DMapEvents_KeyDownEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}

	public class _DMapEvents_KeyPressEvent
	{
		public short keyAscii;

		public _DMapEvents_KeyPressEvent(short keyAscii)
		{
			this.keyAscii = keyAscii;
		}
	}

	public class _DMapEvents_BeforeLayerDrawEvent
	{
		public short index;
		/// <summary>
		/// hDC is kept as the 32-bit int the control passes; nothing here uses it beyond handing it
		/// to the handler.
		/// </summary>
		public int hDC;

		public _DMapEvents_BeforeLayerDrawEvent(short index, int hDC)
		{
			this.index = index;
			this.hDC = hDC;
		}
	}

	public class _DMapEvents_AfterLayerDrawEvent
	{
		public short index;
		/// <summary>
		/// canceled is copied in from the control for this layer's draw; setting it in a handler is
		/// not reported back to the control.
		/// </summary>
		public bool canceled;
		public int hDC;

		public _DMapEvents_AfterLayerDrawEvent(short index, bool canceled, int hDC)
		{
			this.index = index;
			this.canceled = canceled;
			this.hDC = hDC;
		}
	}

	public class _DMapEvents_AfterTrackingLayerDrawEvent
	{
		public int hDC;

		public _DMapEvents_AfterTrackingLayerDrawEvent(int hDC)
		{
			this.hDC = hDC;
		}
	}

	public class _DMapEvents_BeforeTrackingLayerDrawEvent
	{
		public int hDC;

		public _DMapEvents_BeforeTrackingLayerDrawEvent(int hDC)
		{
			this.hDC = hDC;
		}
	}

	public class _DMapEvents_DropFilesEvent
	{
		/// <summary>
		/// fileNames stays an untyped object exactly as the control passed it, so any cast to a
		/// list of names is left to the handler.
		/// </summary>
		public object fileNames;
		public int x;
		public int y;

		public _DMapEvents_DropFilesEvent(object fileNames, int x, int y)
		{
			this.fileNames = fileNames;
			this.x = x;
			this.y = y;
		}
	}

	/// <summary>
	/// dropValid is the handler's answer, read back by the multicaster after the event.
	/// </summary>
	public class _DMapEvents_DragFilesEvent
	{
		public object fileNames;
		public int x;
		public int y;
		public short state;
		/// <summary>
		/// Initialized from the control's incoming value, so a handler that leaves it alone returns
		/// that same value to the control.
		/// </summary>
		public bool dropValid;

		public _DMapEvents_DragFilesEvent(object fileNames, int x, int y, short state, bool dropValid)
		{
			this.fileNames = fileNames;
			this.x = x;
			this.y = y;
			this.state = state;
			this.dropValid = dropValid;
		}
	}

	public class _DMapEvents_DrawErrorEvent
	{
		public short index;

		public _DMapEvents_DrawErrorEvent(short index)
		{
			this.index = index;
		}
	}

	/// <summary>
	/// Each delegate pairs a sender, which the multicaster always sets to the AxMap, with the one
	/// argument class of its event; DrawingCanceled, Click and DblClick have no class of their own
	/// and receive plain EventArgs.
	/// </summary>
	public delegate void _DMapEvents_MouseDownEventHandler(object sender, _DMapEvents_MouseDownEvent e);
	public delegate void _DMapEvents_MouseUpEventHandler(object sender, _DMapEvents_MouseUpEvent e);
	public delegate void _DMapEvents_MouseMoveEventHandler(object sender, _DMapEvents_MouseMoveEvent e);
	public delegate void _DMapEvents_KeyDownEventHandler(object sender, _DMapEvents_KeyDownEvent e);
	public delegate void _DMapEvents_KeyPressEventHandler(object sender, _DMapEvents_KeyPressEvent e);
	public delegate void _DMapEvents_BeforeLayerDrawEventHandler(object sender, _DMapEvents_BeforeLayerDrawEvent e);
	public delegate void _DMapEvents_AfterLayerDrawEventHandler(object sender, _DMapEvents_AfterLayerDrawEvent e);
	public delegate void _DMapEvents_AfterTrackingLayerDrawEventHandler(object sender, _DMapEvents_AfterTrackingLayerDrawEvent e);
	public delegate void _DMapEvents_BeforeTrackingLayerDrawEventHandler(object sender, _DMapEvents_BeforeTrackingLayerDrawEvent e);
	public delegate void _DMapEvents_DropFilesEventHandler(object sender, _DMapEvents_DropFilesEvent e);
	public delegate void _DMapEvents_DragFilesEventHandler(object sender, _DMapEvents_DragFilesEvent e);
	public delegate void _DMapEvents_DrawErrorEventHandler(object sender, _DMapEvents_DrawErrorEvent e);

	/// <summary>
	/// The sink that AxMap connects to the control's _DMapEvents: each call of the control is
	/// handed to AxMap's RaiseOn method, with AxMap as the sender.
	/// </summary>
	public class AxMapEventMulticaster : _DMapEvents
	{
		/// <summary>
		/// Receives every event; it is set once by the constructor and never changed, so a null
		/// parent makes the first callback throw a NullReferenceException.
		/// </summary>
		private AxMap parent;

		public AxMapEventMulticaster(AxMap parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// The methods are virtual, so a subclass can intercept or replace the forwarding of any
		/// single event.
		/// </summary>
		public virtual void MouseDown(short Button, short Shift, int X, int Y)
		{
			parent.RaiseOnMouseDownEvent(parent, new _DMapEvents_MouseDownEvent(Button, Shift, X, Y));
		}

		public virtual void MouseUp(short Button, short Shift, int X, int Y)
		{
			parent.RaiseOnMouseUpEvent(parent, new _DMapEvents_MouseUpEvent(Button, Shift, X, Y));
		}

		public virtual void MouseMove(short Button, short Shift, int X, int Y)
		{
			parent.RaiseOnMouseMoveEvent(parent, new _DMapEvents_MouseMoveEvent(Button, Shift, X, Y));
		}

		public virtual void KeyDown(short KeyCode, short Shift)
		{
			parent.RaiseOnKeyDownEvent(parent, new _DMapEvents_KeyDownEvent(KeyCode, Shift));
		}

		public virtual void KeyPress(short KeyAscii)
		{
			parent.RaiseOnKeyPressEvent(parent, new _DMapEvents_KeyPressEvent(KeyAscii));
		}

		/// <summary>
		/// Events without arguments reuse the shared EventArgs.Empty instance instead of allocating
		/// one per call.
		/// </summary>
		public virtual void DrawingCanceled()
		{
			parent.RaiseOnDrawingCanceled(parent, EventArgs.Empty);
		}

		public virtual void BeforeLayerDraw(short index, int hDC)
		{
			parent.RaiseOnBeforeLayerDraw(parent, new _DMapEvents_BeforeLayerDrawEvent(index, hDC));
		}

		public virtual void AfterLayerDraw(short index, bool canceled, int hDC)
		{
			parent.RaiseOnAfterLayerDraw(parent, new _DMapEvents_AfterLayerDrawEvent(index, canceled, hDC));
		}

		public virtual void AfterTrackingLayerDraw(int hDC)
		{
			parent.RaiseOnAfterTrackingLayerDraw(parent, new _DMapEvents_AfterTrackingLayerDrawEvent(hDC));
		}

		public virtual void BeforeTrackingLayerDraw(int hDC)
		{
			parent.RaiseOnBeforeTrackingLayerDraw(parent, new _DMapEvents_BeforeTrackingLayerDrawEvent(hDC));
		}

		public virtual void Click()
		{
			parent.RaiseOnClickEvent(parent, EventArgs.Empty);
		}

		public virtual void DblClick()
		{
			parent.RaiseOnDblClick(parent, EventArgs.Empty);
		}

		public virtual void DropFiles(object fileNames, int X, int Y)
		{
			parent.RaiseOnDropFiles(parent, new _DMapEvents_DropFilesEvent(fileNames, X, Y));
		}

		/// <summary>
		/// The order matters: the argument object is built from the incoming dropValid, the
		/// handlers run, and only then is e.dropValid written back to the ref parameter. Without
		/// that last step the control keeps its own value. For example, if the control passes false
		/// and a handler sets e.dropValid to true, the control sees true when the call returns.
		/// </summary>
		public virtual void DragFiles(object fileNames, int X, int Y, short state, ref bool dropValid)
		{
			_DMapEvents_DragFilesEvent e = new _DMapEvents_DragFilesEvent(fileNames, X, Y, state, dropValid);
			parent.RaiseOnDragFiles(parent, e);
			dropValid = e.dropValid;
		}

		public virtual void DrawError(short index)
		{
			parent.RaiseOnDrawError(parent, new _DMapEvents_DrawErrorEvent(index));
		}
	}
}
