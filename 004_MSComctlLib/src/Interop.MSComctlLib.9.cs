/*
 * Declares .NET wrappers for a COM list view control, its item, sub-item and image collections,
 * and the integer constants they exchange. Each class is a ComImport shell whose extern methods
 * have no managed bodies, so the runtime forwards each call to the COM object under the DispId
 * shown. ListViewClass also raises the control's events through its event interface. The
 * collection classes expose COM enumeration as IEnumerator, so foreach works on them. Optional ref
 * object parameters travel as VARIANTs, so an omitted argument is passed as a variable holding
 * System.Reflection.Missing.Value.
 */
namespace MSComctlLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Reflection;

    /// <summary>
    /// Values cross COM as plain integers matching the type library, so renumbering a member
    /// changes what the control receives; lvwOpaque is sent as 1.
    /// </summary>
    [Guid("BDD1F040-858B-11D1-B16A-00C0F0283628")]
    public enum ListTextBackgroundConstants
    {
        lvwTransparent = 0,
        lvwOpaque = 1
    }

    /// <summary>
    /// Creating a ListViewClass instantiates the COM object from the class Guid. With
    /// ClassInterfaceType.None no class interface is produced, so calls go through IListView,
    /// ListView or the event interface. The double null in the ComSourceInterfaces string ends its
    /// list of source interfaces, which here holds only ListViewEvents.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("BDD1F04B-858B-11D1-B16A-00C0F0283628"), TypeLibType((short) 38), ComSourceInterfaces("MSComctlLib.ListViewEvents\0\0")]
    public class ListViewClass : IListView, ListView, ListViewEvents_Event
    {
        /// <summary>
        /// Adding a handler to any of these events makes the runtime connect a sink to the object's
        /// ListViewEvents connection point, so handlers run when the control fires the matching
        /// event.
        /// </summary>
        public virtual extern event ListViewEvents_ItemCheckEventHandler ItemCheck;
        public virtual extern event ListViewEvents_OLEDragDropEventHandler OLEDragDrop;
        public virtual extern event ListViewEvents_OLEDragOverEventHandler OLEDragOver;
        public virtual extern event ListViewEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public virtual extern event ListViewEvents_OLESetDataEventHandler OLESetData;
        public virtual extern event ListViewEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public virtual extern event ListViewEvents_OLEStartDragEventHandler OLEStartDrag;
        public virtual extern event ListViewEvents_DblClickEventHandler DblClick;
        public virtual extern event ListViewEvents_ClickEventHandler Click;
        public virtual extern event ListViewEvents_MouseUpEventHandler MouseUp;
        public virtual extern event ListViewEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event ListViewEvents_MouseDownEventHandler MouseDown;
        public virtual extern event ListViewEvents_KeyPressEventHandler KeyPress;
        public virtual extern event ListViewEvents_KeyUpEventHandler KeyUp;
        public virtual extern event ListViewEvents_KeyDownEventHandler KeyDown;
        public virtual extern event ListViewEvents_ItemClickEventHandler ItemClick;
        public virtual extern event ListViewEvents_ColumnClickEventHandler ColumnClick;
        public virtual extern event ListViewEvents_AfterLabelEditEventHandler AfterLabelEdit;
        public virtual extern event ListViewEvents_BeforeLabelEditEventHandler BeforeLabelEdit;
        /// <summary>
        /// No PreserveSig is set here, so a failure HRESULT from the control surfaces as a
        /// COMException.
        /// </summary>
        [DispId(1552), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OLEDrag();
        /// <summary>
        /// -550 is the standard dispatch ID for Refresh. Because of PreserveSig with a void return,
        /// a failure HRESULT is not raised as an exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-550)]
        public virtual extern void Refresh();
        /// <summary>
        /// FHidden marks AboutBox as hidden in the type library.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// A let_ accessor with SpecialName is a by-value property put. The item arrives as a
        /// VARIANT through ref object, and FNonBrowsable keeps it out of property browsers.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), DispId(3)]
        public virtual extern void let_DropHighlight([In, MarshalAs(UnmanagedType.Struct)] ref object ppIListItem);
        /// <summary>
        /// The image list is passed as a bare IDispatch object, so type checks on it happen only on
        /// the COM side.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void let_Icons([In, MarshalAs(UnmanagedType.IDispatch)] object ppIcons);
        /// <summary>
        /// The parameter is stdole.IPictureDisp, so a managed image must be converted to an OLE
        /// picture object before it can be assigned.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(10)]
        public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);
        [DispId(13), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void let_SelectedItem([In, MarshalAs(UnmanagedType.Struct)] ref object ppListItem);
        [SpecialName, DispId(14), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void let_SmallIcons([In, MarshalAs(UnmanagedType.IDispatch)] object ppImageList);
        /// <summary>
        /// sz crosses as a BSTR, and each of Where, Index and fPartial may be omitted. The match
        /// returns as the ListItem interface.
        /// </summary>
        [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ListItem FindItem([In, MarshalAs(UnmanagedType.BStr)] string sz, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Where, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object fPartial);
        [DispId(20), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ListItem GetFirstVisible();
        /// <summary>
        /// x and y are single-precision floats, as in the type library. FNonBrowsable hides this
        /// method from browsers but does not stop callers from using it.
        /// </summary>
        [DispId(0x15), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ListItem HitTest([In] float x, [In] float y);
        [DispId(0x16), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void StartLabelEdit();
        [DispId(0x1f), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void let_Picture([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppPictureDisp);
        [DispId(0x20), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void let_ColumnHeaderIcons([In, MarshalAs(UnmanagedType.IDispatch)] object ppImageList);
    }

    /// <summary>
    /// The four values must keep their type library numbers; for example, selecting lvwReport sends
    /// 3.
    /// </summary>
    [Guid("BDD1F045-858B-11D1-B16A-00C0F0283628")]
    public enum ListViewConstants
    {
        lvwIcon = 0,
        lvwSmallIcon = 1,
        lvwList = 2,
        lvwReport = 3
    }

    /// <summary>
    /// ListItem results from FindItem, GetFirstVisible, HitTest or ListItems.Add are exposed
    /// through the interfaces this class implements.
    /// </summary>
    [ComImport, Guid("BDD1F04F-858B-11D1-B16A-00C0F0283628"), ClassInterface(ClassInterfaceType.None)]
    public class ListItemClass : IListItem, ListItem
    {
        /// <summary>
        /// Tag takes any value as a by-value VARIANT; unlike the list view's puts above, this
        /// parameter is not passed by ref.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(9)]
        public virtual extern void let_Tag([In, MarshalAs(UnmanagedType.Struct)] object pvTag);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
        [return: MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")]
        public virtual extern stdole.IPictureDisp CreateDragImage();
        /// <summary>
        /// The COM boolean return is mapped to a .NET bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        public virtual extern bool EnsureVisible();
    }

    /// <summary>
    /// Index and Key parameters in this collection are VARIANTs, so they can carry either a number
    /// or a string, and the control decides how to read them.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("BDD1F04D-858B-11D1-B16A-00C0F0283628")]
    public class ListItemsClass : IListItems, ListItems, IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern void Clear();
        /// <summary>
        /// Index is a ref VARIANT, so it must be passed through a variable rather than as a
        /// literal.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ListItem get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// -4 is the standard _NewEnum dispatch ID. The custom marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator, which is what foreach over this collection uses.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(-4), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// All five arguments are optional ref VARIANTs. For example, a caller can set Text to a
        /// string and pass Missing.Value for the others, which leaves those values to the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ListItem Add([In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Key, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Text, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Icon, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object SmallIcon);
    }

    /// <summary>
    /// DefaultMember names Default as the member that late binding invokes when no member name is
    /// given.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), DefaultMember("Default"), Guid("BDD1F056-858B-11D1-B16A-00C0F0283628")]
    public class ListSubItemClass : IListSubItem, ListSubItem
    {
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(8)]
        public virtual extern void let_Tag([In, MarshalAs(UnmanagedType.Struct)] object pvTag);
    }

    /// <summary>
    /// This collection has the same Clear, Remove, Item and enumeration shape as ListItemsClass,
    /// but it holds ListSubItem objects.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("BDD1F054-858B-11D1-B16A-00C0F0283628")]
    public class ListSubItemsClass : IListSubItems, ListSubItems, IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern void Clear();
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ListSubItem get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(-4), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// This Add has the same shape as ListItemsClass.Add, except that the last two VARIANTs are
        /// ReportIcon and ToolTipText instead of Icon and SmallIcon.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ListSubItem Add([In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Key, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Text, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object ReportIcon, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object ToolTipText);
    }

    /// <summary>
    /// lvwAutomatic is sent as 0 and lvwManual as 1.
    /// </summary>
    [Guid("BDD1F043-858B-11D1-B16A-00C0F0283628")]
    public enum ListLabelEditConstants
    {
        lvwAutomatic = 0,
        lvwManual = 1
    }

    /// <summary>
    /// The values run from 0 for lvwTopLeft up to 5 for lvwTile, and the control reads each one by
    /// its number.
    /// </summary>
    [Guid("BDD1F042-858B-11D1-B16A-00C0F0283628")]
    public enum ListPictureAlignmentConstants
    {
        lvwTopLeft = 0,
        lvwTopRight = 1,
        lvwBottomLeft = 2,
        lvwBottomRight = 3,
        lvwCenter = 4,
        lvwTile = 5
    }

    /// <summary>
    /// lvwAscending is 0 and lvwDescending is 1 when passed to the control.
    /// </summary>
    [Guid("BDD1F044-858B-11D1-B16A-00C0F0283628")]
    public enum ListSortOrderConstants
    {
        lvwAscending = 0,
        lvwDescending = 1
    }

    /// <summary>
    /// Unlike the list item collections, this image collection also exposes a writable Item through
    /// set_Item.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("2C247F25-8591-11D1-B16A-00C0F0283628")]
    public class ListImagesClass : IImages, ListImages, IEnumerable
    {
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Clear();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4), SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ListImage get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// This method shares DispId 4 with get_Item: both belong to the Item property, which is
        /// read through get_ and written through set_, the by-reference put form.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(4)]
        public virtual extern void set_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, MarshalAs(UnmanagedType.Interface)] ListImage Item);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(-4), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Picture is a VARIANT rather than IPictureDisp, so its type is checked only by the COM
        /// side when the image is added.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ListImage Add([In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Key, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Picture);
    }
}
