/*
 * Wraps a projected coordinate system from the COM library, with every call going to the native
 * object. GetParameter and SetParameter read and write numeric settings keyed by
 * ParameterTypeConstants. ReturnDescription yields a text description, and Export takes an output
 * name. Transform takes a source coordinate system and a shape and returns a shape as an untyped
 * object.
 */
namespace MapObjects2
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("F9C06024-DA8D-11D1-AF16-006097DA3688"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ProjCoordSysClass : IMoProjCoordSys, ProjCoordSys
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        public extern virtual void Export([MarshalAs(UnmanagedType.BStr)] string OutName);
        /// <summary>
        /// The source system and shape go as IDispatch, and DensificationTolerance and
        /// GeoTransformation are optional VARIANTs that callers may leave out.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(9)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object Transform([MarshalAs(UnmanagedType.IDispatch)] object FromCoordSys, [MarshalAs(UnmanagedType.IDispatch)] object FromShape, [Optional, MarshalAs(UnmanagedType.Struct)] object DensificationTolerance, [Optional, MarshalAs(UnmanagedType.Struct)] object GeoTransformation);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        public extern virtual double GetParameter(ParameterTypeConstants ParameterType);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public extern virtual string ReturnDescription();
        /// <summary>
        /// Uses the same ParameterTypeConstants keys as GetParameter, so a value set here is read
        /// back with the same key.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        public extern virtual void SetParameter(ParameterTypeConstants ParameterType, double ParameterValue);
    }
}
