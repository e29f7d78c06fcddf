/*
 * Wraps a COM collection of button menu entries so .NET code can add, fetch, replace, remove,
 * clear and enumerate them. ComImport with the Guid lets new ButtonMenusClass() create the COM
 * object. Each extern member forwards its call to that object through the runtime, and no state is
 * kept on the .NET side.
 */
namespace MSComctlLib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None), ComImport, Guid("66833FEC-8583-11D1-B16A-00C0F0283628")]
    public class ButtonMenusClass : IButtonMenus, ButtonMenus, IEnumerable
    {
        /// <summary>
        /// Every argument is an optional VARIANT passed by reference, so any value or null may be
        /// sent and the COM side decides how to read it; the result is the entry just added.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ButtonMenu Add([In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Key, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Text);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        /// <summary>
        /// Shares DispId 2 with set_Item because the two are the get and put halves of one Item
        /// property, so late-bound reads and writes both reach it.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ButtonMenu get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)] [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, MarshalAs(UnmanagedType.Interface)] ButtonMenu ppButtonMenu);
    }
}
