/*
 * Declares a recordset whose cursor, field access, editing and transaction members all forward to
 * a COM object. A caller reads EOF and Count, moves with MoveFirst, MoveNext and MovePrevious,
 * reads values through Fields, and can ask CalculateStatistics for a named field or write the set
 * out with Export. Any order the COM object requires between these calls is enforced on its side,
 * not in this declaration.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Reflection;

namespace MapObjects2
{
    /// <summary>
    /// Runtime-callable wrapper for the COM recordset class; every member is extern, so calls cross
    /// into the COM object.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None)]
    [Guid("9BD6A65A-CE75-11D1-AF04-204C4F4F5020")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [DefaultMember("IMoFields")]
    public class RecordsetClass : IMoRecordset, Recordset
    {
        /// <summary>
        /// Each DispId is the number late-bound IDispatch callers use to reach the member, so
        /// changing one breaks that mapping.
        /// </summary>
        [DispId(1)]
        public virtual extern bool EOF { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; }
        [DispId(2)]
        public virtual extern int Count { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Fields arrives as an interface pointer typed to Fields, so it can be used without a
        /// cast.
        /// </summary>
        [DispId(3)]
        public virtual extern Fields Fields { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void MoveFirst();
        [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void MoveNext();
        [DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void MovePrevious();
        /// <summary>
        /// The field name is sent as a BSTR, and the result comes back as a Statistics interface
        /// pointer.
        /// </summary>
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Statistics CalculateStatistics([MarshalAs(UnmanagedType.BStr)] string FieldName);
        [DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Delete();
        [DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Edit();
        [DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void AddNew();
        [DispId(16), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Update();
        [DispId(17), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void CancelUpdate();
        [DispId(18), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void StopEditing();
        /// <summary>
        /// OutName goes as a BSTR, and the result comes back as a GeoDataset interface. OutCoordSys
        /// is a VARIANT, so omitting it passes Type.Missing, which marshals as a missing-parameter
        /// VARIANT rather than null.
        /// </summary>
        [DispId(19), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern GeoDataset Export([MarshalAs(UnmanagedType.BStr)] string OutName, [Optional, MarshalAs(UnmanagedType.Struct)] object OutCoordSys);
        /// <summary>
        /// The three transaction calls take no arguments and return nothing, so success shows only
        /// in the COM object's later state or an error it reports.
        /// </summary>
        [DispId(20), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void StartTransaction();
        [DispId(21), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void RollbackTransaction();
        [DispId(22), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void CommitTransaction();
    }
}
