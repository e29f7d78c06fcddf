/*
 * Declares the events the toolbar raises: button, menu-item and drop-down clicks, change, the
 * standard click and mouse events, and the OLE drag-and-drop sequence. Each member has a delegate
 * with the same parameter list in the IToolbarEvents_*EventHandler files. The OLE events take
 * every argument by ref, so values such as the drop effect can be handed back to the control.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

/// <summary>
/// Dispatch-only event source interface (InterfaceIsIDispatch); the control calls these by dispatch id,
/// so the ids must match and the order of members does not matter.
/// </summary>
[ComImport]
[TypeLibType(TypeLibTypeFlags.FDispatchable)]
[Guid("66833FE5-8583-11D1-B16A-00C0F0283628")]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
public interface IToolbarEvents
{
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(1)]
	void ButtonClick([MarshalAs(UnmanagedType.Interface)] Button Button);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(2)]
	void Change();

	/// <summary>
	/// Ids -600 and -601 are the standard OLE click and double-click ids. Ids -605 to -607 are the
	/// standard mouse down, move and up ids.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(-600)]
	void Click();

	/// <summary>
	/// Button and Shift arrive as short codes. x and y are integer pixel positions, unlike the
	/// float positions passed in the OLE drag events.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(-605)]
	void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(-606)]
	void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(-607)]
	void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(-601)]
	void DblClick();

	/// <summary>
	/// The OLE drag events use the consecutive ids 1550 to 1555. Their arguments are by ref, so any
	/// value a handler assigns, such as Effect, is what the control sees after the call returns.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(1550)]
	void OLEStartDrag([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In][Out] ref int AllowedEffects);

	/// <summary>
	/// DefaultCursors is a by-ref bool, so the value the handler leaves in it goes back to the
	/// control.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(1551)]
	void OLEGiveFeedback([In][Out] ref int Effect, [In][Out] ref bool DefaultCursors);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(1552)]
	void OLESetData([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In][Out] ref short DataFormat);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(1553)]
	void OLECompleteDrag([In][Out] ref int Effect);

	/// <summary>
	/// State is the only argument OLEDragOver has beyond those of OLEDragDrop.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(1554)]
	void OLEDragOver([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In][Out] ref int Effect, [In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float x, [In][Out] ref float y, [In][Out] ref short State);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(1555)]
	void OLEDragDrop([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In][Out] ref int Effect, [In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float x, [In][Out] ref float y);

	/// <summary>
	/// ButtonMenuClick passes the ButtonMenu that was clicked, whereas ButtonClick and
	/// ButtonDropDown pass the Button itself.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(3)]
	void ButtonMenuClick([MarshalAs(UnmanagedType.Interface)] ButtonMenu ButtonMenu);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
	[PreserveSig]
	[DispId(4)]
	void ButtonDropDown([MarshalAs(UnmanagedType.Interface)] Button Button);
}
