/*
 * Imported COM interface for a toolbar control. It exposes by-value setters for the mouse icon and
 * three image lists, plus refresh, customize, saving and restoring the layout, starting an OLE
 * drag, and an about box. None of the members has a managed body; the runtime dispatches each call
 * to the COM object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComImport]
[TypeLibType(4304)]
[Guid("66833FE4-8583-11D1-B16A-00C0F0283628")]
public interface IToolbar
{
	/// <summary>
	/// The let_ setters assign by value under the property's dispatch id. The icon crosses as an
	/// IPictureDisp interface pointer.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(4)]
	[SpecialName]
	void let_MouseIcon([MarshalAs(UnmanagedType.Interface), In][ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);

	/// <summary>
	/// The image list is typed only as object and marshalled as IDispatch, so the compiler checks
	/// nothing beyond that. Any type mismatch surfaces only at call time.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(5)]
	[SpecialName]
	void let_ImageList([MarshalAs(UnmanagedType.IDispatch), In] object ppImageList);

	/// <summary>
	/// Dispatch id -550 is the standard refresh id. The -552 id further down is the standard
	/// about-box id, and that member is hidden in the type library.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(-550)]
	void Refresh();

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(10)]
	void Customize();

	/// <summary>
	/// Key, Subkey and Value cross as BSTRs, and a null string arrives as a null BSTR.
	/// RestoreToolbar takes the same three strings.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(11)]
	void SaveToolbar([MarshalAs(UnmanagedType.BStr), In] string Key, [MarshalAs(UnmanagedType.BStr), In] string Subkey, [MarshalAs(UnmanagedType.BStr), In] string Value);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(12)]
	void RestoreToolbar([MarshalAs(UnmanagedType.BStr), In] string Key, [MarshalAs(UnmanagedType.BStr), In] string Subkey, [MarshalAs(UnmanagedType.BStr), In] string Value);

	/// <summary>
	/// Starts an OLE drag from the toolbar.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(1552)]
	void OLEDrag();

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(-552)]
	[TypeLibFunc(TypeLibFuncFlags.FHidden)]
	void AboutBox();

	/// <summary>
	/// The disabled and hot image lists use the same untyped IDispatch marshalling as ImageList.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(17)]
	[SpecialName]
	void let_DisabledImageList([MarshalAs(UnmanagedType.IDispatch), In] object ppDisabledImageList);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(18)]
	[SpecialName]
	void let_HotImageList([MarshalAs(UnmanagedType.IDispatch), In] object ppHotImageList);
}
