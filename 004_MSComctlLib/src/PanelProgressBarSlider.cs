/*
 * Declares managed views of COM interfaces for a panel and its panels collection, a progress bar
 * and a slider, plus the dispatch event interfaces of the latter two and delegate types shaped
 * like those events. The runtime matches each interface to the COM object by its Guid and sends
 * each InternalCall member through COM interop by its DispId, so both must stay equal to the
 * control's type library. The control calls the event interfaces on the managed side. The
 * delegates repeat those parameter lists so handlers take the same arguments, including ref values
 * written back to the control.
 */
namespace MSComctlLib
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;


    /// <summary>
    /// Both members are write-only accessors marked SpecialName and named let_, which makes them
    /// by-value property puts; C# callers invoke them as ordinary methods. Tag travels as a VARIANT
    /// (UnmanagedType.Struct), so any boxed value the interop layer can convert to a VARIANT may be
    /// stored.
    /// </summary>
    [ComImport, DefaultMember("_ObjectDefault"), TypeLibType((short) 0x10d0), Guid("8E3867AA-8586-11D1-B16A-00C0F0283628")]
    public interface IPanel
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(14), SpecialName]
        void let_Tag([In, MarshalAs(UnmanagedType.Struct)] object pvTag);
        /// <summary>
        /// The picture is passed as an IPictureDisp interface pointer, so a managed image must
        /// first be turned into an object implementing stdole.IPictureDisp.
        /// </summary>
        [SpecialName, DispId(9), MethodImpl(MethodImplOptions.InternalCall)]
        void let_Picture([In, ComAliasName("stdole.IPictureDisp"), MarshalAs(UnmanagedType.Interface)] stdole.IPictureDisp ppPicture);
    }


    /// <summary>
    /// Deriving from IEnumerable lets foreach walk the collection through the hidden GetEnumerator
    /// declared below.
    /// </summary>
    [ComImport, Guid("8E3867A4-8586-11D1-B16A-00C0F0283628"), TypeLibType((short)0x10D0)]
    public interface IPanels : IEnumerable
    {
        /// <summary>
        /// Every argument is an optional VARIANT passed by ref, so C# needs a variable for each
        /// one. To omit an argument, pass a variable holding System.Reflection.Missing.Value; the
        /// marshaler sends it as an absent parameter. The new item comes back as a Panel interface.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        Panel Add([In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Key, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Text, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Style, [In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Picture);

        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        void Clear();

        /// <summary>
        /// get_Item and set_Item share DispId 4 as the get and put halves of one Item property.
        /// Index is a VARIANT, so the caller chooses its type.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        Panel get_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(4)]
        void set_Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index, [In, MarshalAs(UnmanagedType.Interface)] Panel ppPanel);

        /// <summary>
        /// Like Item, Remove takes Index as a by-ref VARIANT, so a variable is needed even for a
        /// constant index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);

        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM. The custom marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator, and 'new' hides the inherited method so foreach binds
        /// here. The marshaler is named by full assembly name, so that assembly must resolve at run
        /// time.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        new IEnumerator GetEnumerator();
    }


    [ComImport, TypeLibType((short) 0x10d0), DefaultMember("ControlDefault"), Guid("35053A20-8589-11D1-B16A-00C0F0283628")]
    public interface IProgressBar
    {
        /// <summary>
        /// Without PreserveSig, a failing HRESULT from this put is raised as a COMException.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        void let_MouseIcon([In, ComAliasName("stdole.IPictureDisp"), MarshalAs(UnmanagedType.Interface)] stdole.IPictureDisp ppPictureDisp);
        /// <summary>
        /// DispId 0x610 is reused by OLESetData in the event interfaces. DispIds are scoped per
        /// interface, so the numbers do not clash.
        /// </summary>
        [DispId(0x610), MethodImpl(MethodImplOptions.InternalCall)]
        void OLEDrag();
        /// <summary>
        /// -552 is the standard DISPID_ABOUTBOX. FHidden only hides the method from object
        /// browsers; it stays callable.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
        void AboutBox();
        /// <summary>
        /// -550 is the standard DISPID_REFRESH, the same number ISlider uses for its Refresh.
        /// </summary>
        [DispId(-550), MethodImpl(MethodImplOptions.InternalCall)]
        void Refresh();
    }


    /// <summary>
    /// InterfaceIsIDispatch makes this a dispatch-only source interface, so events are matched by DispId
    /// alone; method order does not matter but every DispId must match the control's.
    /// </summary>
    [ComImport, TypeLibType((short) 4224), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("35053A21-8589-11D1-B16A-00C0F0283628")]
    public interface IProgressBarEvents
    {
        /// <summary>
        /// -605, -606 and -607 are the stock mouse DISPIDs. Button and Shift arrive as 16-bit
        /// values, and x and y are pixel positions as their OLE_XPOS_PIXELS and OLE_YPOS_PIXELS
        /// aliases state.
        /// </summary>
        [DispId(-605), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseDown(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-606), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseMove(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-607), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-600), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Click();
        /// <summary>
        /// Data and AllowedEffects are [In, Out] refs. Whatever the handler writes to them is
        /// copied back to the control when the call returns.
        /// </summary>
        [DispId(0x60e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OLEStartDrag([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int AllowedEffects);
        /// <summary>
        /// Effect and DefaultCursors are [In, Out] refs, so values the handler assigns are copied
        /// back to the control when the call returns.
        /// </summary>
        [DispId(0x60f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OLEGiveFeedback([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
        [DispId(0x610), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OLESetData([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref short DataFormat);
        [DispId(0x611), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OLECompleteDrag([In, Out] ref int Effect);
        /// <summary>
        /// Unlike the mouse events, x and y here are floats rather than integer pixels, and every
        /// parameter, State included, is passed by ref in both directions.
        /// </summary>
        [DispId(0x612), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OLEDragOver([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);
        [DispId(0x613), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OLEDragDrop([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
    }


    /// <summary>
    /// ComVisible(false) keeps these delegate types out of COM. Each one's parameter list matches
    /// its event method one for one, attributes included.
    /// </summary>
    [ComVisible(false)]
    public delegate void IProgressBarEvents_ClickEventHandler();


    [ComVisible(false)]
    public delegate void IProgressBarEvents_MouseDownEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);


    [ComVisible(false)]
    public delegate void IProgressBarEvents_MouseMoveEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);


    [ComVisible(false)]
    public delegate void IProgressBarEvents_MouseUpEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);


    /// <summary>
    /// Effect stays a ref, so a handler bound through this delegate can still change the value seen
    /// by the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void IProgressBarEvents_OLECompleteDragEventHandler([In, Out] ref int Effect);


    [ComVisible(false)]
    public delegate void IProgressBarEvents_OLEDragDropEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);


    [ComVisible(false)]
    public delegate void IProgressBarEvents_OLEDragOverEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);


    /// <summary>
    /// Both parameters are refs, mirroring OLEGiveFeedback, so assignments made by the handler
    /// reach the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void IProgressBarEvents_OLEGiveFeedbackEventHandler([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);


    [ComVisible(false)]
    public delegate void IProgressBarEvents_OLESetDataEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref short DataFormat);


    [ComVisible(false)]
    public delegate void IProgressBarEvents_OLEStartDragEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int AllowedEffects);


    /// <summary>
    /// Mixes PreserveSig and ordinary members, which changes how failures surface from one call to
    /// the next.
    /// </summary>
    [ComImport, Guid("F08DF952-8592-11D1-B16A-00C0F0283628"), DefaultMember("_Value"), TypeLibType((short) 0x10d0)]
    public interface ISlider
    {
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        void let_MouseIcon([In, ComAliasName("stdole.IPictureDisp"), MarshalAs(UnmanagedType.Interface)] stdole.IPictureDisp ppMouseIcon);
        /// <summary>
        /// With PreserveSig and a void return, the HRESULT is discarded and no exception is raised.
        /// let_MouseIcon and OLEDrag lack the flag, so their failures do throw.
        /// </summary>
        [DispId(-550), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Refresh();
        /// <summary>
        /// ClearSel uses a control-specific DispId (14) rather than a stock one, so it must match
        /// the control's type library exactly.
        /// </summary>
        [DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ClearSel();
        /// <summary>
        /// -551 is the standard DISPID_DOCLICK. It is hidden like AboutBox but still callable.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-551)]
        void DoClick();
        [DispId(0x610), MethodImpl(MethodImplOptions.InternalCall)]
        void OLEDrag();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(-552), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AboutBox();
    }


    /// <summary>
    /// Uses the named FDispatchable flag where IProgressBarEvents uses a raw value. It is likewise
    /// dispatch-only, so events are matched by DispId.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("F08DF953-8592-11D1-B16A-00C0F0283628"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ISliderEvents
    {
        [DispId(-600), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Click();
        /// <summary>
        /// KeyCode is a by-ref value the handler may change, while Shift arrives by value and any
        /// change to it stays local.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-602)]
        void KeyDown(ref short KeyCode, short Shift);
        /// <summary>
        /// -603 is the stock KeyPress DISPID. KeyAscii is passed by ref, so a handler's new value
        /// is returned to the control.
        /// </summary>
        [DispId(-603), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyPress(ref short KeyAscii);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-604)]
        void KeyUp(ref short KeyCode, short Shift);
        [DispId(-605), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseDown(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-606), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseMove(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-607), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        /// <summary>
        /// Scroll (1) and Change (2) are the only events here with small control-specific DispIds;
        /// all others use stock or OLE drag numbers.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Scroll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void Change();
        [DispId(0x60e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OLEStartDrag([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int AllowedEffects);
        [DispId(0x60f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OLEGiveFeedback([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
        [DispId(0x610), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OLESetData([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref short DataFormat);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x611)]
        void OLECompleteDrag([In, Out] ref int Effect);
        [DispId(0x612), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OLEDragOver([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x613)]
        void OLEDragDrop([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
    }


    /// <summary>
    /// Change and Click delegates take no arguments, matching the parameterless event methods.
    /// </summary>
    [ComVisible(false)]
    public delegate void ISliderEvents_ChangeEventHandler();


    [ComVisible(false)]
    public delegate void ISliderEvents_ClickEventHandler();


    /// <summary>
    /// KeyDown and KeyUp delegates keep KeyCode as ref and Shift by value, exactly as ISliderEvents
    /// declares them.
    /// </summary>
    [ComVisible(false)]
    public delegate void ISliderEvents_KeyDownEventHandler(ref short KeyCode, short Shift);


    [ComVisible(false)]
    public delegate void ISliderEvents_KeyPressEventHandler(ref short KeyAscii);


    [ComVisible(false)]
    public delegate void ISliderEvents_KeyUpEventHandler(ref short KeyCode, short Shift);


    [ComVisible(false)]
    public delegate void ISliderEvents_MouseDownEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);


    [ComVisible(false)]
    public delegate void ISliderEvents_MouseMoveEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);


    [ComVisible(false)]
    public delegate void ISliderEvents_MouseUpEventHandler(short Button, short Shift, [In, ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [In, ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);


    [ComVisible(false)]
    public delegate void ISliderEvents_OLECompleteDragEventHandler([In, Out] ref int Effect);


    /// <summary>
    /// Matches ISliderEvents.OLEDragDrop parameter for parameter, with float coordinates and all
    /// values passed by ref.
    /// </summary>
    [ComVisible(false)]
    public delegate void ISliderEvents_OLEDragDropEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
}
