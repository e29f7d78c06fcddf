/*
 * Exposes the COM collection of list column headers for adding, fetching, removing, clearing and
 * enumerating. Two Add members coexist under different DispIds, so name binding and id binding
 * reach different argument lists. The class declares no setter for Item, so through it an entry
 * can be read but not replaced. Each call is forwarded to the COM object, which keeps all state.
 */
namespace MSComctlLib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None), Guid("0713E8C6-850A-101B-AFC0-4210102A8DA7"), ComImport]
    public class ColumnHeadersClass : IColumnHeaders, ColumnHeaders, IEnumerable
    {
        /// <summary>
        /// DispId 6 is separate from Add_PreVB98's DispId 2, so binding by the name Add reaches
        /// this six-argument form, with Icon as the extra argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)] [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ColumnHeader Add([In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Key, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Text, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Width, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Alignment, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Icon);
        /// <summary>
        /// Older five-argument form, kept under its own DispId 2 so existing late-bound callers
        /// still resolve; FHidden hides it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2), TypeLibFunc(TypeLibFuncFlags.FHidden)] [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ColumnHeader Add_PreVB98([In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Key, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Text, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Width, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Alignment);
        /// <summary>
        /// Clears the collection on the COM side; headers fetched before the call remain as
        /// separate COM references.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        public virtual extern void Clear();
        /// <summary>
        /// DispId -4 is the standard COM enumerator id; the custom marshaler turns the returned
        /// IEnumVARIANT into an IEnumerator, so foreach works on this class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)] [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Item is read only here: no put member shares DispId 4.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ColumnHeader get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
    }
}
