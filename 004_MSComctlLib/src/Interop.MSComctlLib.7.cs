#pragma warning disable 1591

namespace MSComctlLib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Collections;
    using System.Reflection;
    
    
    /// <summary>
    /// The same TypeLibType flag value, 0x10d0, is used on most interfaces here; IListSubItem and
    /// IListSubItems use 0x10c0 instead.
    /// </summary>
    [ComImport]
    [Guid("DD9DA664-8594-11D1-B16A-00C0F0283628")]
    [TypeLibType(((short)(0x10d0)))]
    public interface IImageCombo
    {
        [DispId(-512)]
        void let_Font(stdole.IFontDisp ppFont);
        [DispId(3)]
        void let_ImageList([MarshalAs(UnmanagedType.IDispatch)] object ppImageList);
        [DispId(10)]
        void let_MouseIcon(stdole.IPictureDisp ppMouseIcon);
        /// <summary>
        /// The item goes in as a VARIANT passed by reference, but the In attribute means any change
        /// the callee makes to it is not copied back to the caller.
        /// </summary>
        [DispId(14)]
        void let_SelectedItem([In, MarshalAs(UnmanagedType.Struct)] ref object ppIComboItem);
        /// <summary>
        /// FHidden hides this member from browsers. DispId -552 is the standard about-box
        /// member.
        /// </summary>
        [DispId(-552)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void AboutBox();
        /// <summary>
        /// The result is marshaled as an interface pointer to the ComboItem type.
        /// </summary>
        [DispId(30)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ComboItem GetFirstVisible();
        /// <summary>
        /// Without PreserveSig, a failing HRESULT from this call is raised as a COMException,
        /// unlike Refresh on IListView.
        /// </summary>
        [DispId(-550)]
        void Refresh();
        [DispId(1552)]
        void OLEDrag();
    }
    
    /// <summary>
    /// DefaultMember names the member that late-bound calls with an empty member name resolve to.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10d0)))]
    [DefaultMember("_ObjectDefault")]
    [Guid("C74190B8-8589-11D1-B16A-00C0F0283628")]
    public interface INode
    {
        [DispId(18)]
        void let_Tag([MarshalAs(UnmanagedType.Struct)] object pvTag);
        [DispId(21)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.IPictureDisp CreateDragImage();
        /// <summary>
        /// A bool return on a COM interface is marshaled as VARIANT_BOOL by default, so the native
        /// -1 or 0 becomes true or false.
        /// </summary>
        [DispId(22)]
        bool EnsureVisible();
    }
    
    [ComImport]
    [TypeLibType(((short)(0x10d0)))]
    [Guid("C74190B7-8589-11D1-B16A-00C0F0283628")]
    public interface INodes : IEnumerable
    {
        /// <summary>
        /// Every argument is an optional VARIANT; callers pass Type.Missing for one they leave out,
        /// which the marshaler sends as a missing parameter.
        /// </summary>
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Node Add([In, MarshalAs(UnmanagedType.Struct), Optional] ref object Relative, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Relationship, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Key, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Text, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Image, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object SelectedImage);
        [DispId(3)]
        void Clear();
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Node get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// Shares DispId 4 with get_Item, so both reach the same dispatch member, one reading and
        /// one storing a Node at Index.
        /// </summary>
        [DispId(4)]
        void set_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index, [MarshalAs(UnmanagedType.Interface)] Node ppNode);
        [DispId(5)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// DispId -4 is the standard new-enum member; the custom marshaler wraps the returned
        /// IEnumVARIANT in a managed IEnumerator, which lets foreach run over the collection.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
    }
    
    [ComImport]
    [Guid("BDD1F049-858B-11D1-B16A-00C0F0283628")]
    [TypeLibType(((short)(0x10d0)))]
    public interface IListView
    {
        /// <summary>
        /// FNonBrowsable hides the member from browsers. It is still callable.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(3)]
        void let_DropHighlight([In, MarshalAs(UnmanagedType.Struct)] ref object ppIListItem);
        [DispId(6)]
        void let_Icons([MarshalAs(UnmanagedType.IDispatch)] object ppIcons);
        [DispId(10)]
        void let_MouseIcon(stdole.IPictureDisp ppMouseIcon);
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(13)]
        void let_SelectedItem([In, MarshalAs(UnmanagedType.Struct)] ref object ppListItem);
        [DispId(14)]
        void let_SmallIcons([MarshalAs(UnmanagedType.IDispatch)] object ppImageList);
        /// <summary>
        /// The search string goes as a BSTR, while Where, Index and fPartial are optional VARIANTs
        /// that may be left as Type.Missing.
        /// </summary>
        [DispId(19)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ListItem FindItem([MarshalAs(UnmanagedType.BStr)] string sz, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Where, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Index, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object fPartial);
        [DispId(20)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ListItem GetFirstVisible();
        /// <summary>
        /// FNonBrowsable hides the member from browsers but it can still be called; x and y travel
        /// as 4-byte floats.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(21)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ListItem HitTest(float x, float y);
        [DispId(22)]
        void StartLabelEdit();
        [DispId(1552)]
        void OLEDrag();
        /// <summary>
        /// With PreserveSig on a void method, any HRESULT the object returns is dropped, so a
        /// failed refresh raises no exception.
        /// </summary>
        [DispId(-550)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void Refresh();
        /// <summary>
        /// Also PreserveSig, so a failing AboutBox passes unnoticed by the caller.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void AboutBox();
        [DispId(31)]
        void let_Picture(stdole.IPictureDisp ppPictureDisp);
        [DispId(32)]
        void let_ColumnHeaderIcons([MarshalAs(UnmanagedType.IDispatch)] object ppImageList);
    }
    
    /// <summary>
    /// Same member shape as INode, but under different DispIds (9, 14, 15), so the two interfaces
    /// cannot stand in for each other.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10d0)))]
    [Guid("BDD1F04E-858B-11D1-B16A-00C0F0283628")]
    public interface IListItem
    {
        [DispId(9)]
        void let_Tag([MarshalAs(UnmanagedType.Struct)] object pvTag);
        [DispId(14)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.IPictureDisp CreateDragImage();
        [DispId(15)]
        bool EnsureVisible();
    }
    
    [ComImport]
    [TypeLibType(((short)(0x10d0)))]
    [Guid("BDD1F04C-858B-11D1-B16A-00C0F0283628")]
    public interface IListItems : IEnumerable
    {
        /// <summary>
        /// Index here is optional, unlike get_Item and Remove, where it must be given.
        /// </summary>
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ListItem Add([In, MarshalAs(UnmanagedType.Struct), Optional] ref object Index, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Key, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Text, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Icon, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object SmallIcon);
        [DispId(3)]
        void Clear();
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ListItem get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [DispId(5)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// FHidden keeps the enumerator out of browsers; foreach still reaches it through
        /// IEnumerable.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Its TypeLibType value 0x10c0 differs from the 0x10d0 used on most other interfaces here.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(0x10c0)))]
    [DefaultMember("Default")]
    [Guid("BDD1F055-858B-11D1-B16A-00C0F0283628")]
    public interface IListSubItem
    {
        [DispId(8)]
        void let_Tag([MarshalAs(UnmanagedType.Struct)] object pvTag);
    }
    
    [ComImport]
    [TypeLibType(((short)(0x10c0)))]
    [Guid("BDD1F053-858B-11D1-B16A-00C0F0283628")]
    public interface IListSubItems : IEnumerable
    {
        /// <summary>
        /// Five optional VARIANTs; any of them can be skipped with Type.Missing.
        /// </summary>
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ListSubItem Add([In, MarshalAs(UnmanagedType.Struct), Optional] ref object Index, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Key, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Text, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object ReportIcon, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object ToolTipText);
        [DispId(3)]
        void Clear();
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ListSubItem get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [DispId(5)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
    }
    
    [ComImport]
    [Guid("2C247F24-8591-11D1-B16A-00C0F0283628")]
    [TypeLibType(((short)(0x10d0)))]
    public interface IImages : IEnumerable
    {
        /// <summary>
        /// Picture is an optional VARIANT, so its type is not fixed at compile time.
        /// </summary>
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ListImage Add([In, MarshalAs(UnmanagedType.Struct), Optional] ref object Index, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Key, [In, MarshalAs(UnmanagedType.Struct), Optional] ref object Picture);
        [DispId(3)]
        void Clear();
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ListImage get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// Uses the same DispId 4 as get_Item; the ListImage goes in as an interface pointer and is
        /// stored at Index.
        /// </summary>
        [DispId(4)]
        void set_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index, [MarshalAs(UnmanagedType.Interface)] ListImage Item);
        [DispId(5)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
    }
    
    [ComImport]
    [Guid("2C247F21-8591-11D1-B16A-00C0F0283628")]
    [TypeLibType(((short)(0x10d0)))]
    public interface IImageList
    {
        /// <summary>
        /// Both keys lack the Optional attribute, so each must be supplied; the combined image
        /// comes back as an IPictureDisp.
        /// </summary>
        [DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.IPictureDisp Overlay([In, MarshalAs(UnmanagedType.Struct)] ref object Key1, [In, MarshalAs(UnmanagedType.Struct)] ref object Key2);
        /// <summary>
        /// Unlike AboutBox on IListView, this one has no PreserveSig, so a failing HRESULT is
        /// raised as an exception.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-552)]
        void AboutBox();
    }
}
#pragma warning restore 1591
