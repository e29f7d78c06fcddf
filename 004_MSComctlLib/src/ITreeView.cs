/*
 * Imported COM interface for a tree view control, with no managed bodies; the runtime forwards
 * each call to the COM object. It offers by-value setters for the drop highlight, image list,
 * mouse icon, selected item and font. It also provides hit testing, a visible count, label
 * editing, refresh, an about box and starting an OLE drag.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComImport]
[Guid("C74190B4-8589-11D1-B16A-00C0F0283628")]
[TypeLibType(4304)]
public interface ITreeView
{
	/// <summary>
	/// The member is restricted in the type library, so macro-language clients don't see it, but it
	/// can still be called from here. The node is passed wrapped in a VARIANT.
	/// </summary>
	[DispId(1)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[TypeLibFunc(TypeLibFuncFlags.FRestricted)]
	[SpecialName]
	void let_DropHighlight([In][MarshalAs(UnmanagedType.Struct)] ref object ppNode);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[SpecialName]
	[DispId(3)]
	void let_ImageList([MarshalAs(UnmanagedType.IDispatch), In] object ppImageList);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[SpecialName]
	[DispId(8)]
	void let_MouseIcon([MarshalAs(UnmanagedType.Interface), In][ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);

	/// <summary>
	/// Like DropHighlight, this setter is restricted and takes the node as a VARIANT.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[TypeLibFunc(TypeLibFuncFlags.FRestricted)]
	[SpecialName]
	[DispId(11)]
	void let_SelectedItem([In][MarshalAs(UnmanagedType.Struct)] ref object ppNode);

	/// <summary>
	/// Dispatch id -512 is the standard font id. The font crosses as an IFontDisp interface
	/// pointer.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[SpecialName]
	[DispId(-512)]
	void let_Font([MarshalAs(UnmanagedType.Interface), In][ComAliasName("stdole.IFontDisp")] stdole.IFontDisp ppFont);

	/// <summary>
	/// Takes float coordinates and returns the Node at that point as an interface pointer. The
	/// member is restricted in the type library.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[TypeLibFunc(TypeLibFuncFlags.FRestricted)]
	[DispId(14)]
	[return: MarshalAs(UnmanagedType.Interface)]
	Node HitTest([In] float x, [In] float y);

	[TypeLibFunc(TypeLibFuncFlags.FRestricted)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(15)]
	int GetVisibleCount();

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(16)]
	void StartLabelEdit();

	/// <summary>
	/// Ids -550 and -552 are the standard refresh and about-box ids, and the about box is hidden in
	/// the type library.
	/// </summary>
	[DispId(-550)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	void Refresh();

	[DispId(-552)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[TypeLibFunc(TypeLibFuncFlags.FHidden)]
	void AboutBox();

	/// <summary>
	/// This uses dispatch id 1552, the same id as IToolbar.OLEDrag.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[DispId(1552)]
	void OLEDrag();
}
