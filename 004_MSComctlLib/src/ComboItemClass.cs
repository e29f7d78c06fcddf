/*
 * Makes a COM combo item object creatable from .NET; late-bound callers with no member name get
 * _ObjectDefault, and the item's state lives in the COM object.
 */
namespace MSComctlLib
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None), DefaultMember("_ObjectDefault"), Guid("DD9DA661-8594-11D1-B16A-00C0F0283628"), ComImport]
    public class ComboItemClass : IComboItem, ComboItem
    {
        /// <summary>
        /// Property put of the Tag VARIANT by value, under DispId 21.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(21)]
        public virtual extern void let_Tag([In, MarshalAs(UnmanagedType.Struct)] object pvTag);
    }
}
