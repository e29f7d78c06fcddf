/*
 * Declares .NET views of a COM forms library's controls as IDispatch-only interfaces. Each
 * property access and method call goes through IDispatch::Invoke, and the DispId on the member,
 * not its position or name, selects the member on the COM object. A property's getter and setter
 * share one DispId, and COM tells them apart by the invoke flags. The same DispIds recur across
 * the control interfaces. This causes no clash, because an id only has to be unique within its own
 * interface.
 */
namespace MSForms
{
    using System.Runtime.InteropServices;

    // The types below are named by the interop files but no file calls a member of them or gives their ids.
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ReturnBoolean
    {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ReturnInteger
    {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ReturnString
    {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ReturnEffect
    {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ReturnSingle
    {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DataObject
    {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Control
    {
    }

    /// <summary>
    /// NewFont is the type of the Font and _Font_Reserved members of several interfaces below. With
    /// no members declared here, a caller can hold and pass the reference but cannot read font
    /// fields through this type.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface NewFont
    {
    }

    /// <summary>
    /// Page is the type of the read-only IMultiPage.SelectedItem.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Page
    {
    }

    /// <summary>
    /// Pages is returned by IMultiPage.Pages, which has DispId 0. Under COM automation that makes
    /// it the default member of that interface.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Pages
    {
    }

    /// <summary>
    /// Tab is the type of the read-only ITabStrip.SelectedItem.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Tab
    {
    }

    /// <summary>
    /// Tabs is returned by ITabStrip.Tabs, which also has DispId 0 and so is that interface's
    /// default member.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Tabs
    {
    }

    // The controls' interfaces, with the members and DispIds that the AxMSForms wrappers use.
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IImage
    {
        /// <summary>
        /// Negative DispIds fall in the range COM automation reserves for standard properties. That
        /// is why Enabled, BackColor and MousePointer carry the same ids in every interface that
        /// declares them.
        /// </summary>
        [DispId(-514)] bool Enabled { get; set; }
        [DispId(-521)] fmMousePointer MousePointer { get; set; }
        [DispId(-500)] bool AutoSize { get; set; }
        /// <summary>
        /// Colors travel as a raw int. Nothing in these interfaces converts them to or from a .NET
        /// color type.
        /// </summary>
        [DispId(-501)] int BackColor { get; set; }
        [DispId(-502)] fmBackStyle BackStyle { get; set; }
        [DispId(-503)] int BorderColor { get; set; }
        [DispId(-504)] fmBorderStyle BorderStyle { get; set; }
        /// <summary>
        /// Picture and MouseIcon are both typed as stdole.StdPicture but use separate DispIds.
        /// </summary>
        [DispId(-523)] stdole.StdPicture Picture { get; set; }
        [DispId(-522)] stdole.StdPicture MouseIcon { get; set; }
        [DispId(27)] fmPictureSizeMode PictureSizeMode { get; set; }
        [DispId(26)] fmPictureAlignment PictureAlignment { get; set; }
        [DispId(28)] bool PictureTiling { get; set; }
        /// <summary>
        /// DispId 12 is typed fmSpecialEffect here, as in the text, list and combo interfaces.
        /// IMdcToggleButton gives the same id a different enum.
        /// </summary>
        [DispId(12)] fmSpecialEffect SpecialEffect { get; set; }
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ISpinbutton
    {
        [DispId(-501)] int BackColor { get; set; }
        [DispId(-513)] int ForeColor { get; set; }
        [DispId(-514)] bool Enabled { get; set; }
        [DispId(-521)] fmMousePointer MousePointer { get; set; }
        /// <summary>
        /// DispId 0 is the default member under COM automation, so a late-bound use of the spin
        /// button with no member name resolves to Value.
        /// </summary>
        [DispId(0)] int Value { get; set; }
        /// <summary>
        /// Min and Max are plain ints, and no ordering check between them is declared here. Any
        /// range rule is left to the COM control.
        /// </summary>
        [DispId(100)] int Min { get; set; }
        [DispId(101)] int Max { get; set; }
        [DispId(102)] int SmallChange { get; set; }
        [DispId(105)] fmOrientation Orientation { get; set; }
        [DispId(-522)] stdole.StdPicture MouseIcon { get; set; }
        [DispId(106)] int Delay { get; set; }
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMultiPage
    {
        [DispId(-501)] int BackColor { get; set; }
        [DispId(-513)] int ForeColor { get; set; }
        /// <summary>
        /// _Font_Reserved has only a setter, so through this interface it can be written but never
        /// read back.
        /// </summary>
        [DispId(2147483135)] NewFont _Font_Reserved { set; }
        [DispId(-512)] NewFont Font { get; set; }
        [DispId(1)] string FontName { get; set; }
        [DispId(3)] bool FontBold { get; set; }
        [DispId(4)] bool FontItalic { get; set; }
        [DispId(5)] bool FontUnderline { get; set; }
        [DispId(6)] bool FontStrikethru { get; set; }
        /// <summary>
        /// FontSize is decimal, while the style flags are bool and FontWeight is short. The same
        /// typing repeats in every interface that carries this font group.
        /// </summary>
        [DispId(2)] decimal FontSize { get; set; }
        [DispId(514)] bool MultiRow { get; set; }
        [DispId(513)] fmTabStyle Style { get; set; }
        [DispId(512)] fmTabOrientation TabOrientation { get; set; }
        [DispId(-514)] bool Enabled { get; set; }
        /// <summary>
        /// SelectedItem has only a getter, so the selected page cannot be assigned through this
        /// member.
        /// </summary>
        [DispId(545)] Page SelectedItem { get; }
        [DispId(0)] Pages Pages { get; }
        [DispId(528)] int Value { get; set; }
        /// <summary>
        /// TabFixedWidth and TabFixedHeight are float properties. The _Get and _Set methods below
        /// move the same quantities as int.
        /// </summary>
        [DispId(515)] float TabFixedWidth { get; set; }
        [DispId(516)] float TabFixedHeight { get; set; }
        [DispId(7)] short FontWeight { get; set; }
        /// <summary>
        /// The height is passed by ref, so the caller must assign the variable before the call.
        /// ITabStrip declares its matching getters with out instead, which drops that requirement.
        /// </summary>
        void _GetTabFixedHeight(ref int height);
        void _SetTabFixedHeight(int height);
        void _GetTabFixedWidth(ref int width);
        void _SetTabFixedWidth(int width);
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMdcText
    {
        [DispId(-500)] bool AutoSize { get; set; }
        [DispId(217)] bool AutoTab { get; set; }
        [DispId(218)] bool AutoWordSelect { get; set; }
        [DispId(-501)] int BackColor { get; set; }
        [DispId(-502)] fmBackStyle BackStyle { get; set; }
        [DispId(-503)] int BorderColor { get; set; }
        [DispId(-504)] fmBorderStyle BorderStyle { get; set; }
        [DispId(20)] bool BordersSuppress { get; set; }
        /// <summary>
        /// CanPaste, CurTargetX, CurTargetY, LineCount, TextLength, Valid and DisplayStyle have
        /// getters only. An assignment to any of them does not compile against this interface.
        /// </summary>
        [DispId(25)] bool CanPaste { get; }
        /// <summary>
        /// CurLine, CurX and CurY can be both read and written, unlike CurTargetX and CurTargetY.
        /// </summary>
        [DispId(212)] int CurLine { get; set; }
        [DispId(210)] int CurTargetX { get; }
        [DispId(221)] int CurTargetY { get; }
        [DispId(208)] int CurX { get; set; }
        [DispId(209)] int CurY { get; set; }
        [DispId(305)] fmDropButtonStyle DropButtonStyle { get; set; }
        [DispId(-544)] bool EnterKeyBehavior { get; set; }
        [DispId(-514)] bool Enabled { get; set; }
        [DispId(2147483135)] NewFont _Font_Reserved { set; }
        [DispId(-512)] NewFont Font { get; set; }
        [DispId(3)] bool FontBold { get; set; }
        [DispId(4)] bool FontItalic { get; set; }
        [DispId(1)] string FontName { get; set; }
        [DispId(2)] decimal FontSize { get; set; }
        [DispId(6)] bool FontStrikethru { get; set; }
        [DispId(5)] bool FontUnderline { get; set; }
        [DispId(7)] short FontWeight { get; set; }
        [DispId(-513)] int ForeColor { get; set; }
        [DispId(207)] bool HideSelection { get; set; }
        [DispId(604)] bool IntegralHeight { get; set; }
        [DispId(214)] int LineCount { get; }
        [DispId(10)] bool Locked { get; set; }
        [DispId(-533)] int MaxLength { get; set; }
        [DispId(-522)] stdole.StdPicture MouseIcon { get; set; }
        [DispId(-521)] fmMousePointer MousePointer { get; set; }
        [DispId(-537)] bool MultiLine { get; set; }
        /// <summary>
        /// PasswordChar is typed string rather than char, so the interface itself puts no limit on
        /// its length.
        /// </summary>
        [DispId(-534)] string PasswordChar { get; set; }
        [DispId(-535)] fmScrollBars ScrollBars { get; set; }
        [DispId(220)] bool SelectionMargin { get; set; }
        [DispId(-548)] int SelLength { get; set; }
        [DispId(-547)] int SelStart { get; set; }
        [DispId(-546)] string SelText { get; set; }
        [DispId(304)] fmShowDropButtonWhen ShowDropButtonWhen { get; set; }
        [DispId(12)] fmSpecialEffect SpecialEffect { get; set; }
        [DispId(-545)] bool TabKeyBehavior { get; set; }
        [DispId(-517)] string Text { get; set; }
        /// <summary>
        /// TextAlign carries DispId 10004 in each interface that declares it.
        /// </summary>
        [DispId(10004)] fmTextAlign TextAlign { get; set; }
        [DispId(216)] int TextLength { get; }
        [DispId(-524)] bool Valid { get; }
        [DispId(-536)] bool WordWrap { get; set; }
        [DispId(-542)] fmIMEMode IMEMode { get; set; }
        [DispId(224)] fmEnterFieldBehavior EnterFieldBehavior { get; set; }
        [DispId(225)] fmDragBehavior DragBehavior { get; set; }
        [DispId(-540)] fmDisplayStyle DisplayStyle { get; }
        void Paste();
        void Cut();
        void Copy();
        /// <summary>
        /// Value is read-only and typed object, so callers must cast the result to the type they
        /// expect.
        /// </summary>
        object Value { get; }
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMdcList
    {
        [DispId(-517)] string Text { get; set; }
        [DispId(10)] bool Locked { get; set; }
        [DispId(12)] fmSpecialEffect SpecialEffect { get; set; }
        [DispId(-512)] NewFont Font { get; set; }
        [DispId(1)] string FontName { get; set; }
        [DispId(2)] decimal FontSize { get; set; }
        [DispId(3)] bool FontBold { get; set; }
        [DispId(4)] bool FontItalic { get; set; }
        [DispId(5)] bool FontUnderline { get; set; }
        [DispId(7)] short FontWeight { get; set; }
        [DispId(-501)] int BackColor { get; set; }
        [DispId(-513)] int ForeColor { get; set; }
        [DispId(20)] bool BordersSuppress { get; set; }
        [DispId(-514)] bool Enabled { get; set; }
        [DispId(2147483135)] NewFont _Font_Reserved { set; }
        [DispId(6)] bool FontStrikethru { get; set; }
        [DispId(10004)] fmTextAlign TextAlign { get; set; }
        [DispId(-522)] stdole.StdPicture MouseIcon { get; set; }
        [DispId(-521)] fmMousePointer MousePointer { get; set; }
        [DispId(-524)] bool Valid { get; }
        [DispId(-542)] fmIMEMode IMEMode { get; set; }
        [DispId(-540)] fmDisplayStyle DisplayStyle { get; }
        [DispId(307)] fmListStyle ListStyle { get; set; }
        [DispId(604)] bool IntegralHeight { get; set; }
        /// <summary>
        /// ListCount has only a getter, so the item count changes only through AddItem, RemoveItem
        /// and Clear calls, never by assignment.
        /// </summary>
        [DispId(-531)] int ListCount { get; }
        [DispId(403)] object ListCursor { get; set; }
        [DispId(-503)] int BorderColor { get; set; }
        [DispId(-504)] fmBorderStyle BorderStyle { get; set; }
        [DispId(601)] int ColumnCount { get; set; }
        [DispId(602)] bool ColumnHeads { get; set; }
        /// <summary>
        /// ColumnWidths is a string, not an array, so the column layout is passed to the control as
        /// text.
        /// </summary>
        [DispId(603)] string ColumnWidths { get; set; }
        [DispId(504)] fmMatchEntry MatchEntry { get; set; }
        [DispId(-532)] fmMultiSelect MultiSelect { get; set; }
        /// <summary>
        /// The index is a ref object, so the caller must hold it in an object variable and pass
        /// that with ref. A literal cannot be passed directly.
        /// </summary>
        void RemoveItem(ref object pvargIndex);
        void Clear();
        /// <summary>
        /// AddItem takes the item first and the index second, both as ref object variables.
        /// </summary>
        void AddItem(ref object pvargItem, ref object pvargIndex);
        /// <summary>
        /// Selected needs an index argument, so it is exposed as a get_ and set_ method pair. The
        /// setter takes the index and then the new bool.
        /// </summary>
        void set_Selected(ref object pvargIndex, bool pfvb);
        bool get_Selected(ref object pvargIndex);
        /// <summary>
        /// set_List and get_List take the row index before the column, while set_Column and
        /// get_Column take the column first. Each call must follow its own method's argument order,
        /// and both setters take the value last.
        /// </summary>
        void set_List(ref object pvargIndex, ref object pvargColumn, ref object pvargValue);
        object get_List(ref object pvargIndex, ref object pvargColumn);
        void set_Column(ref object pvargColumn, ref object pvargIndex, ref object pvargValue);
        object get_Column(ref object pvargColumn, ref object pvargIndex);
        /// <summary>
        /// Value, TopIndex, TextColumn, ListWidth, ListIndex and BoundColumn are read-only object
        /// properties here. None can be assigned through IMdcList, and each result needs a cast.
        /// </summary>
        object Value { get; }
        object TopIndex { get; }
        object TextColumn { get; }
        object ListWidth { get; }
        object ListIndex { get; }
        object BoundColumn { get; }
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMdcCombo
    {
        [DispId(-500)] bool AutoSize { get; set; }
        [DispId(217)] bool AutoTab { get; set; }
        [DispId(218)] bool AutoWordSelect { get; set; }
        [DispId(-501)] int BackColor { get; set; }
        [DispId(-502)] fmBackStyle BackStyle { get; set; }
        [DispId(-503)] int BorderColor { get; set; }
        [DispId(-504)] fmBorderStyle BorderStyle { get; set; }
        [DispId(20)] bool BordersSuppress { get; set; }
        [DispId(25)] bool CanPaste { get; }
        /// <summary>
        /// ColumnCount, ColumnHeads and ColumnWidths reuse DispIds 601 to 603, as in IMdcList.
        /// </summary>
        [DispId(601)] int ColumnCount { get; set; }
        [DispId(602)] bool ColumnHeads { get; set; }
        [DispId(603)] string ColumnWidths { get; set; }
        [DispId(210)] int CurTargetX { get; }
        [DispId(221)] int CurTargetY { get; }
        [DispId(208)] int CurX { get; set; }
        [DispId(305)] fmDropButtonStyle DropButtonStyle { get; set; }
        [DispId(-514)] bool Enabled { get; set; }
        [DispId(2147483135)] NewFont _Font_Reserved { set; }
        [DispId(-512)] NewFont Font { get; set; }
        [DispId(3)] bool FontBold { get; set; }
        [DispId(4)] bool FontItalic { get; set; }
        [DispId(1)] string FontName { get; set; }
        [DispId(2)] decimal FontSize { get; set; }
        [DispId(6)] bool FontStrikethru { get; set; }
        [DispId(5)] bool FontUnderline { get; set; }
        [DispId(7)] short FontWeight { get; set; }
        [DispId(-513)] int ForeColor { get; set; }
        [DispId(207)] bool HideSelection { get; set; }
        [DispId(214)] int LineCount { get; }
        [DispId(-531)] int ListCount { get; }
        [DispId(403)] object ListCursor { get; set; }
        [DispId(605)] int ListRows { get; set; }
        [DispId(307)] fmListStyle ListStyle { get; set; }
        [DispId(10)] bool Locked { get; set; }
        [DispId(504)] fmMatchEntry MatchEntry { get; set; }
        /// <summary>
        /// MatchFound is read-only, while MatchRequired, at DispId 503, can be set.
        /// </summary>
        [DispId(505)] bool MatchFound { get; }
        [DispId(503)] bool MatchRequired { get; set; }
        [DispId(-533)] int MaxLength { get; set; }
        [DispId(-522)] stdole.StdPicture MouseIcon { get; set; }
        [DispId(-521)] fmMousePointer MousePointer { get; set; }
        [DispId(220)] bool SelectionMargin { get; set; }
        [DispId(-548)] int SelLength { get; set; }
        [DispId(-547)] int SelStart { get; set; }
        [DispId(-546)] string SelText { get; set; }
        [DispId(304)] fmShowDropButtonWhen ShowDropButtonWhen { get; set; }
        [DispId(12)] fmSpecialEffect SpecialEffect { get; set; }
        /// <summary>
        /// Style here is fmStyle at DispId 308. IMultiPage and ITabStrip instead declare a Style of
        /// type fmTabStyle at DispId 513.
        /// </summary>
        [DispId(308)] fmStyle Style { get; set; }
        [DispId(-517)] string Text { get; set; }
        [DispId(10004)] fmTextAlign TextAlign { get; set; }
        [DispId(216)] int TextLength { get; }
        [DispId(-524)] bool Valid { get; }
        [DispId(-542)] fmIMEMode IMEMode { get; set; }
        [DispId(224)] fmEnterFieldBehavior EnterFieldBehavior { get; set; }
        [DispId(225)] fmDragBehavior DragBehavior { get; set; }
        [DispId(-540)] fmDisplayStyle DisplayStyle { get; }
        void Paste();
        void Cut();
        void Copy();
        void RemoveItem(ref object pvargIndex);
        /// <summary>
        /// DropDown is the only method here with no counterpart in IMdcText or IMdcList. Unlike
        /// IMdcList, this interface declares no get_Selected or set_Selected.
        /// </summary>
        void DropDown();
        void Clear();
        void AddItem(ref object pvargItem, ref object pvargIndex);
        /// <summary>
        /// The same argument order holds as in IMdcList: row before column for List, and column
        /// before row for Column.
        /// </summary>
        void set_List(ref object pvargIndex, ref object pvargColumn, ref object pvargValue);
        object get_List(ref object pvargIndex, ref object pvargColumn);
        void set_Column(ref object pvargColumn, ref object pvargIndex, ref object pvargValue);
        object get_Column(ref object pvargColumn, ref object pvargIndex);
        object Value { get; }
        object TopIndex { get; }
        object TextColumn { get; }
        object ListWidth { get; }
        object ListIndex { get; }
        object BoundColumn { get; }
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ITabStrip
    {
        [DispId(-501)] int BackColor { get; set; }
        [DispId(-513)] int ForeColor { get; set; }
        [DispId(2147483135)] NewFont _Font_Reserved { set; }
        [DispId(-512)] NewFont Font { get; set; }
        [DispId(1)] string FontName { get; set; }
        [DispId(3)] bool FontBold { get; set; }
        [DispId(4)] bool FontItalic { get; set; }
        [DispId(5)] bool FontUnderline { get; set; }
        [DispId(6)] bool FontStrikethru { get; set; }
        [DispId(2)] decimal FontSize { get; set; }
        [DispId(-514)] bool Enabled { get; set; }
        [DispId(-522)] stdole.StdPicture MouseIcon { get; set; }
        [DispId(-521)] fmMousePointer MousePointer { get; set; }
        [DispId(514)] bool MultiRow { get; set; }
        [DispId(513)] fmTabStyle Style { get; set; }
        [DispId(512)] fmTabOrientation TabOrientation { get; set; }
        /// <summary>
        /// The four Client properties are read-only floats whose DispIds are not in declaration
        /// order. Because the id, not the position, picks the member, each id must stay with its
        /// own name when the list is edited.
        /// </summary>
        [DispId(548)] float ClientTop { get; }
        [DispId(547)] float ClientLeft { get; }
        [DispId(549)] float ClientWidth { get; }
        [DispId(546)] float ClientHeight { get; }
        [DispId(0)] Tabs Tabs { get; }
        [DispId(545)] Tab SelectedItem { get; }
        [DispId(528)] int Value { get; set; }
        [DispId(515)] float TabFixedWidth { get; set; }
        [DispId(516)] float TabFixedHeight { get; set; }
        [DispId(7)] short FontWeight { get; set; }
        /// <summary>
        /// With out parameters the callee must set each value and the caller needs no initial
        /// assignment, unlike the ref parameters of IMultiPage's tab size getters.
        /// </summary>
        void _GetClientHeight(out int clientHeight);
        void _GetClientWidth(out int clientWidth);
        void _GetClientLeft(out int clientLeft);
        void _GetClientTop(out int clientTop);
        void _GetTabFixedHeight(out int tabFixedHeight);
        /// <summary>
        /// The setters take plain int values, where the TabFixedHeight and TabFixedWidth properties
        /// above use float.
        /// </summary>
        void _SetTabFixedHeight(int tabFixedHeight);
        void _GetTabFixedWidth(out int tabFixedWidth);
        void _SetTabFixedWidth(int tabFixedWidth);
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMdcToggleButton
    {
        [DispId(-543)] string Accelerator { get; set; }
        [DispId(710)] fmAlignment Alignment { get; set; }
        [DispId(-500)] bool AutoSize { get; set; }
        [DispId(-501)] int BackColor { get; set; }
        [DispId(-502)] fmBackStyle BackStyle { get; set; }
        [DispId(20)] bool BordersSuppress { get; set; }
        [DispId(-518)] string Caption { get; set; }
        [DispId(-514)] bool Enabled { get; set; }
        [DispId(2147483135)] NewFont _Font_Reserved { set; }
        [DispId(-512)] NewFont Font { get; set; }
        [DispId(3)] bool FontBold { get; set; }
        [DispId(4)] bool FontItalic { get; set; }
        [DispId(1)] string FontName { get; set; }
        [DispId(2)] decimal FontSize { get; set; }
        [DispId(6)] bool FontStrikethru { get; set; }
        [DispId(5)] bool FontUnderline { get; set; }
        [DispId(7)] short FontWeight { get; set; }
        [DispId(-513)] int ForeColor { get; set; }
        [DispId(10)] bool Locked { get; set; }
        [DispId(-522)] stdole.StdPicture MouseIcon { get; set; }
        [DispId(-521)] fmMousePointer MousePointer { get; set; }
        /// <summary>
        /// MultiSelect uses the same DispId and enum as in IMdcList.
        /// </summary>
        [DispId(-532)] fmMultiSelect MultiSelect { get; set; }
        [DispId(-523)] stdole.StdPicture Picture { get; set; }
        [DispId(11)] fmPicturePosition PicturePosition { get; set; }
        /// <summary>
        /// SpecialEffect keeps DispId 12 but is typed fmButtonEffect here, not fmSpecialEffect.
        /// Values of the two enums cannot be swapped without a cast.
        /// </summary>
        [DispId(12)] fmButtonEffect SpecialEffect { get; set; }
        [DispId(700)] bool TripleState { get; set; }
        [DispId(-524)] bool Valid { get; }
        [DispId(-536)] bool WordWrap { get; set; }
        [DispId(-540)] fmDisplayStyle DisplayStyle { get; }
        /// <summary>
        /// GroupName is a settable string with a standard negative DispId.
        /// </summary>
        [DispId(-541)] string GroupName { get; set; }
        [DispId(10004)] fmTextAlign TextAlign { get; set; }
        /// <summary>
        /// Value cannot be written through this interface, and reading it gives an object the
        /// caller must cast.
        /// </summary>
        object Value { get; }
    }
}
