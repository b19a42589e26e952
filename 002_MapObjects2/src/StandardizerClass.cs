/*
 * Exposes an address standardizer held by a COM object. StandardizeAddress sends one address as a
 * BSTR and returns a bool, and FieldValue reads or writes named string values.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace MapObjects2
{
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("2637C6F4-0472-11D2-909C-00600826393D")]
    public class StandardizerClass : IMoStandardizer, Standardizer
    {
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool StandardizeAddress([MarshalAs(UnmanagedType.BStr)] string address);
        /// <summary>
        /// FieldValue is an indexed property split into get_ and set_ methods that share DispId 8
        /// and are marked SpecialName. Both methods key it by field name sent as a BSTR.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_FieldValue([MarshalAs(UnmanagedType.BStr)] string FieldName);
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void set_FieldValue([MarshalAs(UnmanagedType.BStr)] string FieldName, [MarshalAs(UnmanagedType.BStr)] string value);
    }
}
