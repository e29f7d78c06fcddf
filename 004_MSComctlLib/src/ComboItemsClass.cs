/*
 * Wraps the COM collection of combo items so .NET code can add, fetch, replace, remove, clear and
 * enumerate them. The instance forwards every call to the COM object created from the Guid and
 * holds nothing itself. Item's getter and setter share one DispId, so a late-bound caller sees a
 * single property.
 */
namespace MSComctlLib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None), Guid("DD9DA663-8594-11D1-B16A-00C0F0283628"), ComImport]
    public class ComboItemsClass : IComboItems, ComboItems, IEnumerable
    {
        /// <summary>
        /// Six optional VARIANTs by reference; Image, SelImage and Indentation go to the COM side
        /// unchanged, and the created ComboItem is returned.
        /// </summary>
        [DispId(25), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ComboItem Add([In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Key, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Text, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Image, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object SelImage, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Indentation);
        /// <summary>
        /// Empties the collection in the COM object; there is no local cache to reset.
        /// </summary>
        [DispId(26), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        /// <summary>
        /// Marked with the standard enumerator DispId -4 and hidden; the marshaler adapts
        /// IEnumVARIANT so foreach can walk the items.
        /// </summary>
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// FNonBrowsable keeps Item out of property browsers. It is still callable.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), DispId(28), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ComboItem get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// Index is a VARIANT that the COM side interprets.
        /// </summary>
        [DispId(29), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// Shares DispId 28 and the FNonBrowsable flag with get_Item, forming the put half of the
        /// same property.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(28)]
        public virtual extern void set_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, MarshalAs(UnmanagedType.Interface)] ComboItem ppComboItem);
    }
}
