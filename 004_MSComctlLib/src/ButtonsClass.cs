/*
 * Gives .NET code the COM collection of buttons: add, index, replace, remove, clear and enumerate.
 * ClassInterfaceType.None means no class interface is made, so callers reach the members through
 * the interfaces listed. Each call goes straight to the COM object, and all state lives there.
 */
namespace MSComctlLib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None), Guid("66833FE8-8583-11D1-B16A-00C0F0283628"), ComImport]
    public class ButtonsClass : IButtons, Buttons, IEnumerable
    {
        /// <summary>
        /// Takes five optional VARIANTs by reference, the form the COM signature expects; any of
        /// them may be left as a missing value, and the new Button is returned.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Button Add([In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Key, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Caption, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Style, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Image);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        /// <summary>
        /// DispId -4 marks the enumerator; the marshaler adapts IEnumVARIANT to IEnumerator, and
        /// FHidden hides the member from browsers.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Index is a VARIANT, so the COM side, not this wrapper, decides whether it is a position
        /// or a key.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Button get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// Uses the same DispId 2 as get_Item, making the pair one dispatch property with a getter
        /// and a setter.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, MarshalAs(UnmanagedType.Interface)] Button ppButton);
    }
}
