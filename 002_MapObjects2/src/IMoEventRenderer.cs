/*
 * Declares the dispatch interface of a COM event renderer, with an indexed string Value property
 * and a key-based InvalidateIndex call, all reached through IDispatch by DispId.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MapObjects2
{
    [Guid("356EF6C6-73E3-11D2-BF0D-0060082D41FB")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IMoEventRenderer
    {
        /// <summary>
        /// get_Value and set_Value share DispId 17, so together they form one indexed property
        /// whose values travel as BSTRs.
        /// </summary>
        [SpecialName]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_Value(short index);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(17)]
        void set_Value(short index, [MarshalAs(UnmanagedType.BStr)] string value);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        bool InvalidateIndex([MarshalAs(UnmanagedType.BStr)] string key);
    }
}
