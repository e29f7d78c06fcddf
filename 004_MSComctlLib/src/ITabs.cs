/*
 * Imported COM interface for a control's tab collection; it has no managed bodies, so the runtime
 * forwards each call to the COM object. Tabs are fetched and replaced through a VARIANT index.
 * They can also be removed, cleared or added, and foreach walks them through the hidden
 * enumerator.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComImport]
[TypeLibType(4304)]
[Guid("1EFB6597-857C-11D1-B16A-00C0F0283628")]
public interface ITabs : IEnumerable
{
	/// <summary>
	/// The getter and setter share dispatch id 2, which makes them the get and put halves of one
	/// indexed Item property. The index crosses as a VARIANT.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(2)]
	[SpecialName]
	[return: MarshalAs(UnmanagedType.Interface)]
	Tab get_Item([In][MarshalAs(UnmanagedType.Struct)] ref object pvIndex);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(2)]
	[SpecialName]
	void set_Item([In][MarshalAs(UnmanagedType.Struct)] ref object pvIndex, [In][MarshalAs(UnmanagedType.Interface)] Tab ppTab);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(3)]
	void Remove([In][MarshalAs(UnmanagedType.Struct)] ref object pvIndex);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(4)]
	void Clear();

	/// <summary>
	/// Every argument is optional and is marshalled as a VARIANT. The newly created Tab is
	/// returned.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(5)]
	[return: MarshalAs(UnmanagedType.Interface)]
	Tab Add([In][Optional][MarshalAs(UnmanagedType.Struct)] ref object pvIndex, [In][Optional][MarshalAs(UnmanagedType.Struct)] ref object pvKey, [In][Optional][MarshalAs(UnmanagedType.Struct)] ref object pvCaption, [In][Optional][MarshalAs(UnmanagedType.Struct)] ref object pvImage);

	/// <summary>
	/// Dispatch id -4 is the standard new-enum id. The custom marshaler wraps the COM enumerator as
	/// an IEnumerator, and new hides IEnumerable's version so foreach uses this one.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(-4)]
	[TypeLibFunc(TypeLibFuncFlags.FHidden)]
	[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
	new IEnumerator GetEnumerator();
}
