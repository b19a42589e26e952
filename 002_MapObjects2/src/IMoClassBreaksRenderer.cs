/*
 * Declares a late-bound view of a COM class-breaks renderer. Calls go through IDispatch by the
 * DispId on each member, so those numbers must match the COM type library; member order does not
 * matter.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MapObjects2
{
    [Guid("9BD6A676-CE75-11D1-AF04-204C4F4F5020")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IMoClassBreaksRenderer
    {
        /// <summary>
        /// get_Symbol and set_Symbol share DispId 8 and carry SpecialName, so they form one indexed
        /// property. It is split into methods because C# cannot declare named indexed properties.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        Symbol get_Symbol(short index);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        [SpecialName]
        void set_Symbol(short index, [MarshalAs(UnmanagedType.Interface)] Symbol value);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        void RampColors([ComAliasName("stdole.OLE_COLOR")] uint startColor, [ComAliasName("stdole.OLE_COLOR")] uint endColor);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        void SizeSymbols(short startSize, short endSize);
    }
}
