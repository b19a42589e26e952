/*
 * Describes table fields through four indexed properties on a COM object: type, precision, length
 * and scale. Each property is a get_ and set_ pair that shares one DispId and is marked
 * SpecialName, with the field chosen by a short index.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace MapObjects2
{
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("9BD6A68B-CE75-11D1-AF04-204C4F4F5020")]
    public class TableDescClass : IMoTableDesc, TableDesc
    {
        /// <summary>
        /// The index is a 16-bit short, so no field position above 32767 can be addressed.
        /// FieldType reads and writes FieldTypeConstants values rather than raw integers.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
        public virtual extern FieldTypeConstants get_FieldType(short index);
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void set_FieldType(short index, FieldTypeConstants value);
        /// <summary>
        /// Precision, length and scale are shorts on both sides of each pair. Nothing here checks
        /// them against each other or against the field type, so any limits are left to the COM
        /// object.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
        public virtual extern short get_FieldPrecision(short index);
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void set_FieldPrecision(short index, short value);
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
        public virtual extern short get_FieldLength(short index);
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void set_FieldLength(short index, short value);
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
        public virtual extern short get_FieldScale(short index);
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void set_FieldScale(short index, short value);
    }
}
