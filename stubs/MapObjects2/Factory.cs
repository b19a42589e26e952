// Stand-in for the MapObjects 2 ActiveX control (mo20.ocx): the class factory. Mono creates 002's
// ComImport classes (New DataConnection, New MapLayer, new TextSymbolClass()...) through ole32's
// CoCreateInstance; libole32.so (stubs/ole32) hands the class id to the callback registered here,
// which makes the managed stand-in object for it and returns that object's IUnknown.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace MapObjects2.StandIn
{
    static class Factory
    {
        delegate int CreateFn(IntPtr clsid, out IntPtr unknown);

        [DllImport("ole32")]
        static extern void RegisterClassFactory(CreateFn fn);

        // Kept in a static field so the delegate that native code holds is never collected.
        static readonly CreateFn callback = Create;

        static readonly Dictionary<Guid, Func<object>> classes = new Dictionary<Guid, Func<object>>
        {
            [typeof(DataConnectionClass).GUID] = () => new MoDataConnection(),
            [typeof(MapLayerClass).GUID] = () => new MoMapLayer(),
            [typeof(RectangleClass).GUID] = () => new MoRectangle(),
            [typeof(PointClass).GUID] = () => new MoPoint(),
            [typeof(StringsClass).GUID] = () => new MoStrings(),
            [typeof(ValueMapRendererClass).GUID] = () => new MoValueMapRenderer(),
            [typeof(TextSymbolClass).GUID] = () => new MoTextSymbol(),
            [typeof(MapClass).GUID] = () => new MoMap(),
        };

        static Factory()
        {
            // Without libole32.so the map control still works; only `New` on a ComImport class fails.
            try { RegisterClassFactory(callback); }
            catch (DllNotFoundException) { }
            catch (EntryPointNotFoundException) { }
        }

        /// <summary>Runs the static constructor, which registers the callback once.</summary>
        internal static void Register() { }

        internal static object New(Guid clsid) => classes.TryGetValue(clsid, out var make) ? make() : null;

        static int Create(IntPtr clsid, out IntPtr unknown)
        {
            var o = New(Marshal.PtrToStructure<Guid>(clsid));
            unknown = o == null ? IntPtr.Zero : Marshal.GetIUnknownForObject(o);
            return o == null ? unchecked((int)0x80040154) : 0; // REGDB_E_CLASSNOTREG
        }

        /// <summary>
        /// The stand-in object behind o: o itself, or, when o is the COM wrapper Mono made for an
        /// object created with `New`, the managed object its IUnknown belongs to.
        /// </summary>
        internal static T Own<T>(object o) where T : class
        {
            if (o == null || o is T) return (T)o;
            IntPtr unknown = Marshal.GetIUnknownForObject(o);
            try { return (T)Marshal.GetObjectForIUnknown(unknown); }
            finally { Marshal.Release(unknown); }
        }
    }

    /// <summary>Base of the stand-in classes.</summary>
    public abstract class MoObject
    {
        /// <summary>What a member that no DMap job calls throws.</summary>
        protected static Exception No => new NotSupportedException("Not provided by the MapObjects 2 stand-in.");

        protected static T Own<T>(object o) where T : class => Factory.Own<T>(o);
    }
}
