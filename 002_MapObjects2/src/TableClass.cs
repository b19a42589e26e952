/*
 * Declares a COM-backed table with one forwarded member. SearchExpression sends an expression
 * string as a BSTR and returns the matches as a Recordset interface pointer.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace MapObjects2
{
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("9BD6A686-CE75-11D1-AF04-204C4F4F5020")]
    public class TableClass : IMoTable, Table
    {
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Recordset SearchExpression([MarshalAs(UnmanagedType.BStr)] string expression);
    }
}
