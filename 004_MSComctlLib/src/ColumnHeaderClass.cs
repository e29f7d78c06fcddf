/*
 * Lets .NET code create and address a COM column header object; DefaultMember names what
 * late-bound callers get when they use the object with no member name.
 */
namespace MSComctlLib
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None), DefaultMember("Default"), ComImport, Guid("BDD1F052-858B-11D1-B16A-00C0F0283628")]
    public class ColumnHeaderClass : IColumnHeader, ColumnHeader
    {
        /// <summary>
        /// A by-value property put: the VARIANT is stored as a value rather than assigned as an
        /// object reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        public virtual extern void let_Tag([In, MarshalAs(UnmanagedType.Struct)] object pvTag);
    }
}
