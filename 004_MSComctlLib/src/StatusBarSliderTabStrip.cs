/*
 * Declares managed COM interop bindings for a status bar, a slider and a tab strip from an ActiveX
 * control library. Outgoing calls go through the ComImport interfaces. The runtime supplies their
 * bodies and forwards each call to the underlying COM object. Incoming events arrive on the
 * IDispatch-only event interfaces, matched by DispId. The delegates copy those event signatures
 * parameter for parameter so managed handlers can be attached. Parameters declared ref are written
 * back to the control once a handler returns, and that is how a handler's changes reach it.
 */
namespace MSComctlLib {
    using System.Runtime.InteropServices;
    using System.Reflection;
    
    
    /// <summary>
    /// Copies IStatusBarEvents.MouseUp argument for argument. ComVisibleAttribute(false) keeps the
    /// delegate out of anything COM sees. ComAliasNameAttribute only records the type-library
    /// alias, so x and y still marshal as plain ints, passed by value.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_MouseUpEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    /// <summary>
    /// Has the same shape as the MouseUp delegate but is a separate type. C# does not convert
    /// between delegate types whose signatures match, so a MouseMove handler cannot be stored in a
    /// MouseUp slot.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_MouseMoveEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    /// <summary>
    /// Button and Shift are passed by value. A handler can read them, but changing them has no
    /// effect on the control.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_MouseDownEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    /// <summary>
    /// Both parameters are In/Out refs, so a handler may replace the data object or narrow
    /// AllowedEffects, and the control reads the new values after the call. Data is marshalled as a
    /// COM interface pointer, not as a managed object copy.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_OLEStartDragEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int AllowedEffects);
    
    /// <summary>
    /// Effect and DefaultCursors both travel back to the control. Whatever the handler leaves in
    /// them once it returns is what the control sees.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_OLEGiveFeedbackEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool DefaultCursors);
    
    /// <summary>
    /// DataFormat is a short In/Out ref next to the data object, so the handler can both read and
    /// rewrite the requested format.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_OLESetDataEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short DataFormat);
    
    /// <summary>
    /// Carries only Effect, which makes it the smallest of the drag delegates. It is still a ref,
    /// so the handler's value returns to the control.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_OLECompleteDragEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect);
    
    /// <summary>
    /// The coordinates here are floats without the pixel alias that the mouse delegates carry.
    /// Their units are not shown to match the int pixel positions of MouseDown, MouseMove or
    /// MouseUp, so convert only with care.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_OLEDragDropEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float x, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float y);
    
    /// <summary>
    /// Matches the DragDrop delegate except for a trailing ref short State, the only parameter this
    /// drag-over signature adds. Every argument, including the coordinates, is In/Out.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_OLEDragOverEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float x, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float y, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short State);
    
    /// <summary>
    /// The Panel arrives as an interface pointer and is passed by value, so a handler cannot
    /// substitute a different panel for the control to use.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_PanelDblClickEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Panel Panel);
    
    /// <summary>
    /// Has the same single-Panel signature as the double-click delegate. It differs only in which
    /// event it is bound to.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_PanelClickEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Panel Panel);
    
    /// <summary>
    /// Takes no arguments. The panel-specific double-click delegate is the one that tells handlers
    /// which panel was hit.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_DblClickEventHandler();
    
    /// <summary>
    /// Takes no arguments, unlike the PanelClick delegate, which carries the clicked Panel.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IStatusBarEvents_ClickEventHandler();
    /// <summary>
    /// Casting the runtime-callable wrapper to IStatusBar makes the runtime QueryInterface for the
    /// Guid below. If the COM object does not answer to that GUID, the cast throws
    /// InvalidCastException.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4304)))]
    [System.Runtime.InteropServices.GuidAttribute("8E3867A1-8586-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.ComImport()]
    public interface IStatusBar {
        
        /// <summary>
        /// InternalCall with ComImport means there is no managed body, and the runtime forwards the
        /// call to the COM object. SpecialName marks it as an accessor-style method, so callers
        /// invoke let_MouseIcon directly, passing the picture as an IPictureDisp interface pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.SpecialName()]
        void let_MouseIcon([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);
        
        /// <summary>
        /// Negative DispIds like this one belong to the OLE standard's reserved stock range.
        /// Without PreserveSig, a failing HRESULT returned by the control is turned into a thrown
        /// exception here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-550)]
        void Refresh();
        
        /// <summary>
        /// DispId 1552 is also used by OLESetData on IStatusBarEvents. DispIds are scoped to their
        /// own interface, so the two numbers do not collide.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1552)]
        void OLEDrag();
        
        /// <summary>
        /// FHidden marks AboutBox as hidden in the type library, though it stays callable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void AboutBox();
    }
    
    /// <summary>
    /// InterfaceIsIDispatch marks this as a pure dispinterface. The control calls its members only
    /// through IDispatch by DispId, so member order here carries no meaning, unlike the dual
    /// interfaces above whose vtable order must match the type library.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4224)))]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("8E3867A2-8586-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.ComImport()]
    public interface IStatusBarEvents {
        
        /// <summary>
        /// Every member of this event interface combines PreserveSig with InternalCall. PreserveSig
        /// means the signature is used as written, with no HRESULT-to-exception translation on
        /// these void event calls.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void PanelClick([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Panel Panel);
        
        /// <summary>
        /// Incoming Invoke calls are matched by DispId. Renumbering this from 2 would deliver the
        /// double-click to a different member or to none.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void PanelDblClick([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Panel Panel);
        
        /// <summary>
        /// Uses a stock DispId in the negative reserved range. Button and Shift are by-value
        /// shorts, and the x and y pixel values come in as ints.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-605)]
        void MouseDown(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// Its signature is identical to MouseDown and MouseUp. Only the DispId, one of three
        /// consecutive stock values, tells the three events apart.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-606)]
        void MouseMove(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// The stock DispId here continues the run begun by MouseDown and MouseMove, so the three
        /// are told apart only by number.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-607)]
        void MouseUp(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// The parameterless stock click, raised apart from PanelClick, which carries the Panel. A
        /// handler that needs the panel must listen to PanelClick.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-600)]
        void Click();
        
        /// <summary>
        /// The parameterless stock double-click, which shares its DispId with the same event on the
        /// tab strip's event interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-601)]
        void DblClick();
        
        /// <summary>
        /// The drag events take the consecutive DispIds 1550 to 1555 in declaration order.
        /// ITabStripEvents repeats the same numbers for the same drag events.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1550)]
        void OLEStartDrag([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int AllowedEffects);
        
        /// <summary>
        /// Effect and DefaultCursors are both In/Out, so the sink's values are copied back to the
        /// control once the call completes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1551)]
        void OLEGiveFeedback([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool DefaultCursors);
        
        /// <summary>
        /// Shares DispId 1552 with IStatusBar.OLEDrag, which is allowed because each interface has
        /// its own DispId space.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1552)]
        void OLESetData([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short DataFormat);
        
        /// <summary>
        /// Effect is the only argument. It still returns to the control because it is marked
        /// In/Out.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1553)]
        void OLECompleteDrag([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect);
        
        /// <summary>
        /// Takes seven In/Out arguments, and State is the one OLEDragDrop lacks. Keep the parameter
        /// order as it is, since dispatch arguments are matched by position.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1554)]
        void OLEDragOver([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float x, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float y, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short State);
        
        /// <summary>
        /// Shares the OLEDragOver parameter list minus State. The float coordinates here differ
        /// from the int pixel coordinates of the mouse events.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1555)]
        void OLEDragDrop([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float x, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float y);
    }
    
    /// <summary>
    /// Its signature matches the status bar's drag-over delegate, but as a distinct type a handler
    /// of one cannot be assigned where the other is expected.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ISliderEvents_OLEDragOverEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float x, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float y, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short State);
    
    /// <summary>
    /// Effect and DefaultCursors flow both ways, exactly as in the status bar variant.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ISliderEvents_OLEGiveFeedbackEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool DefaultCursors);
    
    /// <summary>
    /// Pairs the In/Out data object with an In/Out short DataFormat, just as the status bar
    /// counterpart does.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ISliderEvents_OLESetDataEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short DataFormat);
    
    /// <summary>
    /// A handler may swap the data object or change AllowedEffects, and the control reads both back
    /// when the handler returns.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ISliderEvents_OLEStartDragEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int AllowedEffects);
    
    /// <summary>
    /// Takes no arguments. A handler that needs the slider's position must read it from the control
    /// itself.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ISliderEvents_ScrollEventHandler();
    
    /// <summary>
    /// Cancel is a plain ref without In/Out attributes, but a C# ref already marshals both ways, so
    /// the handler's value reaches the control. The type is short, not bool.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITabStripEvents_BeforeClickEventHandler(ref short Cancel);

    /// <summary>
    /// Uses the same pixel-aliased int coordinates as the status bar mouse delegates, declared
    /// again as a tab-strip-specific type.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITabStripEvents_MouseUpEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    /// <summary>
    /// Mirrors ITabStripEvents.MouseMove. Button, Shift, x and y all pass by value.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITabStripEvents_MouseMoveEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    /// <summary>
    /// Button and Shift are by-value shorts, so nothing a handler writes to them goes back to the
    /// control.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITabStripEvents_MouseDownEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    /// <summary>
    /// KeyCode is a ref that the handler may overwrite, while Shift is by value and read-only from
    /// the control's side.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITabStripEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
    
    /// <summary>
    /// KeyAscii is the only argument and is passed by ref, so the control sees the value the
    /// handler leaves in it.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITabStripEvents_KeyPressEventHandler(ref short KeyAscii);

    /// <summary>
    /// Has the same shape as the KeyUp delegate: KeyCode by ref, Shift by value.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITabStripEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
    
    /// <summary>
    /// Carries only Effect, as an In/Out ref written back to the control.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITabStripEvents_OLECompleteDragEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect);
    
    /// <summary>
    /// Has six In/Out refs. The x and y floats carry no pixel alias, unlike the tab strip's mouse
    /// delegates.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITabStripEvents_OLEDragDropEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float x, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float y);
    
    /// <summary>
    /// Takes no arguments. The selection is not passed in and must be read from the control.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITabStripEvents_ClickEventHandler();
    /// <summary>
    /// Like IStatusBar, this has no InterfaceType attribute, so it follows the dual layout that the
    /// comment above describes. Add or reorder members only in step with the type library.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4288)))]
    [System.Runtime.InteropServices.GuidAttribute("1EFB6594-857C-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.ComImport()]
    public interface ITabStrip {
        
        /// <summary>
        /// Has the same let_MouseIcon shape and DispId as IStatusBar's. The two are separate
        /// methods on separate interfaces.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.SpecialName()]
        void let_MouseIcon([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);
        
        /// <summary>
        /// The parameter is typed object, so the compiler accepts any value. The marshaller hands
        /// the control an IDispatch pointer for whatever is passed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.CompilerServices.SpecialName()]
        void let_ImageList([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object ppImageList);
        
        /// <summary>
        /// The selected item is passed by reference as a VARIANT, marshalled as Struct.
        /// FNonBrowsable hides it from property browsers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.Runtime.CompilerServices.SpecialName()]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FNonBrowsable)]
        void let_SelectedItem([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object ppSelectedItem);
        
        /// <summary>
        /// Uses the same stock refresh DispId as the status bar. A failing HRESULT surfaces as an
        /// exception because PreserveSig is absent.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-550)]
        void Refresh();
        
        /// <summary>
        /// DispId 1552 here is scoped to ITabStrip. It does not clash with the OLESetData event of
        /// the same number in ITabStripEvents.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1552)]
        void OLEDrag();
        
        /// <summary>
        /// Carries the same hidden flag and stock DispId as the status bar's AboutBox.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void AboutBox();
        
        /// <summary>
        /// Uses an ordinary positive DispId, not a stock one. It takes no arguments and, without
        /// PreserveSig, reports failure by exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        void DeselectAll();
    }
    
    /// <summary>
    /// Marked IDispatch-only like the status bar events, so the control reaches members by DispId.
    /// Unlike the status bar events, this set adds key events and BeforeClick.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4224)))]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("1EFB6595-857C-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.ComImport()]
    public interface ITabStripEvents {
        
        /// <summary>
        /// Shares its stock click DispId with IStatusBarEvents.Click. Each sink interface is
        /// separate, so they do not interfere.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-600)]
        void Click();
        
        /// <summary>
        /// KeyCode is by ref and may be rewritten by the handler, while Shift arrives by value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-602)]
        void KeyDown(ref short KeyCode, short Shift);
        
        /// <summary>
        /// KeyAscii is a by-ref short, so the character value the handler leaves is what the
        /// control reads back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-603)]
        void KeyPress(ref short KeyAscii);
        
        /// <summary>
        /// Uses the stock DispId that follows KeyPress. Its parameters match KeyDown's, with
        /// KeyCode by ref and Shift by value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-604)]
        void KeyUp(ref short KeyCode, short Shift);
        
        /// <summary>
        /// The stock mouse DispIds repeat those on IStatusBarEvents, with the same by-value pixel
        /// coordinates.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-605)]
        void MouseDown(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// Identical in signature to MouseDown and MouseUp. Only the DispId separates the three
        /// events.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-606)]
        void MouseMove(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// Closes the run of three consecutive stock mouse DispIds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-607)]
        void MouseUp(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// DispId 1 is ordinary, not stock. Cancel is a ref, so its value goes back to the control
        /// after the sink runs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void BeforeClick(ref short Cancel);
        
        /// <summary>
        /// Begins the 1550 to 1555 drag range, numbered exactly as in IStatusBarEvents.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1550)]
        void OLEStartDrag([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int AllowedEffects);
        
        /// <summary>
        /// Both arguments are In/Out, so the handler's Effect and DefaultCursors return to the
        /// control.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1551)]
        void OLEGiveFeedback([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref bool DefaultCursors);
        
        /// <summary>
        /// DataFormat and the data object are both In/Out refs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1552)]
        void OLESetData([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short DataFormat);
        
        /// <summary>
        /// Effect is the only argument and returns to the control.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1553)]
        void OLECompleteDrag([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect);
        
        /// <summary>
        /// State is the extra argument that OLEDragDrop does not take. Keep all seven arguments in
        /// their current order.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1554)]
        void OLEDragOver([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float x, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float y, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short State);
        
        /// <summary>
        /// Ends the drag DispId range, with six In/Out arguments and float coordinates.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1555)]
        void OLEDragDrop([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref int Effect, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float x, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref float y);
    }
    
    /// <summary>
    /// DefaultMemberAttribute tells reflection and late-bound callers which member name to use when
    /// the object is read as a value. "_ObjectDefault" is that name as given.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4288)))]
    [System.Reflection.DefaultMemberAttribute("_ObjectDefault")]
    [System.Runtime.InteropServices.GuidAttribute("1EFB6599-857C-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.ComImport()]
    public interface ITab {
        
        /// <summary>
        /// The Tag value is passed by value and marshalled as a VARIANT, so any value can be sent.
        /// Unlike let_SelectedItem, it is not a ref, so nothing comes back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.SpecialName()]
        void let_Tag([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object pvTag);
    }
}
