/*
 * Gives managed code typed access to a COM common-controls library: the tree-view event interface,
 * two data-object interfaces, enums of control constants, and ComImport classes for an image
 * combo, an image list and a list image. No member has a managed body. The runtime carries every
 * call to the COM object, by DispId for the IDispatch event interface and by vtable slot for the
 * dual interfaces. Events run the other way: the control calls ITreeViewEvents methods, and each
 * of them has a delegate type with the same parameters so handlers can be written against it.
 * By-reference parameters are how a handler passes values back to the control, so their ref, In
 * and Out markings must stay as declared, and enum members cross to COM as plain integers whose
 * numbers are part of the contract.
 */
using System.Runtime.InteropServices;

namespace MSComctlLib
{
    /// <summary>
    /// The control raises these events through IDispatch,
    /// so each handler is matched by its DispId and not by its position or name. Every DispId below
    /// must stay equal to the one in the control's type library, or the event never arrives.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)4224))]
    [System.Runtime.InteropServices.GuidAttribute("C74190B5-8589-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.ComImport()]
    public interface ITreeViewEvents
    {
        
        /// <summary>
        /// Cancel arrives by reference, so a value the handler writes into it is carried back to
        /// the control when the handler returns. InternalCall with MethodCodeType.Runtime means the
        /// runtime supplies the body, and PreserveSig keeps the void signature exactly as declared.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void BeforeLabelEdit(ref short Cancel);
        
        /// <summary>
        /// Both arguments are by reference: Cancel as a 16-bit integer and NewString as a BSTR, so
        /// a handler can change either and the control receives the new value. A null BSTR arrives
        /// as a null string, so handlers should not assume NewString is set.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void AfterLabelEdit(ref short Cancel, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string NewString);
        
        /// <summary>
        /// Node is passed by value as a COM interface pointer wrapped for managed use. The handler
        /// can call into that node but cannot hand a different node back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void Collapse([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Node Node);
        
        /// <summary>
        /// Same shape as Collapse. Only DispIds 3 and 4 tell the two apart, so swapping those
        /// numbers would route each event to the other handler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void Expand([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Node Node);
        
        /// <summary>
        /// NodeClick and NodeCheck both take a single Node, so only DispIds 5 and 6 separate them.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        void NodeClick([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Node Node);
        
        /// <summary>
        /// -602 is the stock key-down DispId used by ActiveX controls. KeyCode is by reference, so
        /// a handler's rewrite of it is carried back to the control. Shift is by value, so any
        /// change to it stays inside the handler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-602)]
        void KeyDown(ref short KeyCode, short Shift);
        
        /// <summary>
        /// Stock key-up DispId -604. -603 belongs to KeyPress, so the stock numbers do not follow
        /// declaration order here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-604)]
        void KeyUp(ref short KeyCode, short Shift);
        
        /// <summary>
        /// KeyAscii is the only argument and is by reference, so a new character code written by
        /// the handler is carried back to the control.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-603)]
        void KeyPress(ref short KeyAscii);
        
        /// <summary>
        /// -605 is the stock mouse-down DispId. ComAliasName only records the type library alias
        /// for x and y. On the managed side they are plain 32-bit ints, whereas the OLE drag events
        /// below report x and y as float.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-605)]
        void MouseDown(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// Same four by-value arguments as MouseDown, so nothing a handler assigns reaches the
        /// control. Only DispId -606 distinguishes it from MouseDown and MouseUp.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-606)]
        void MouseMove(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// Stock mouse-up DispId -607, completing the run -605 to -607 for the three mouse events.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-607)]
        void MouseUp(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// -600 is the stock Click DispId. It takes no arguments; the click event that carries a
        /// Node is the separate NodeClick with DispId 5.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-600)]
        void Click();
        
        /// <summary>
        /// Stock DispId -601, also argument-free like Click.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-601)]
        void DblClick();
        
        /// <summary>
        /// DispId 6 follows the tree's own numbering (1 to 5 above), not the negative stock range.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        void NodeCheck([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Node Node);
        
        /// <summary>
        /// [In] and [Out] on each ref parameter ask for marshalling in both directions, so the
        /// handler can replace the Data reference or change AllowedEffects and the control receives
        /// the new values. The bare In and Out attribute names resolve through the using directive
        /// at the top of the file.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(1550)]
        void OLEStartDrag([In()] [Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [In()] [Out()] ref int AllowedEffects);
        
        /// <summary>
        /// DefaultCursors is a bool, which COM interop marshals as VARIANT_BOOL by default, so true
        /// and false cross as -1 and 0. Effect is an int passed both ways.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(1551)]
        void OLEGiveFeedback([In()] [Out()] ref int Effect, [In()] [Out()] ref bool DefaultCursors);
        
        /// <summary>
        /// DataFormat is a 16-bit integer passed both ways alongside Data, so a handler sees the
        /// format value and can hand back a replaced data object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(1552)]
        void OLESetData([In()] [Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [In()] [Out()] ref short DataFormat);
        
        /// <summary>
        /// Effect is the only argument. It is in/out like the other OLE drag parameters, so a
        /// handler's write reaches the control.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(1553)]
        void OLECompleteDrag([In()] [Out()] ref int Effect);
        
        /// <summary>
        /// Every argument is in/out, including Button, Shift and the coordinates, unlike the mouse
        /// events where these are by value. Here x and y are single-precision floats rather than
        /// pixel ints, so logic shared with MouseMove must convert between the two. State is the
        /// one argument that OLEDragDrop does not carry.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(1554)]
        void OLEDragOver([In()] [Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [In()] [Out()] ref int Effect, [In()] [Out()] ref short Button, [In()] [Out()] ref short Shift, [In()] [Out()] ref float x, [In()] [Out()] ref float y, [In()] [Out()] ref short State);
        
        /// <summary>
        /// Same argument list as OLEDragOver without State. DispIds 1550 to 1555 give the six OLE
        /// drag events a run that must match the type library entry by entry.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(1555)]
        void OLEDragDrop([In()] [Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [In()] [Out()] ref int Effect, [In()] [Out()] ref short Button, [In()] [Out()] ref short Shift, [In()] [Out()] ref float x, [In()] [Out()] ref float y);
    }
    
    /// <summary>
    /// There is one delegate type per ITreeViewEvents method, each with the same parameter list,
    /// marshalling attributes and by-reference modes. ComVisible(false) keeps these types out of
    /// anything exported to COM.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_BeforeLabelEditEventHandler(ref short Cancel);
    
    /// <summary>
    /// Keeps the BStr marshalling and both ref modifiers. Without ref, a handler's writes to Cancel
    /// or NewString would no longer reach the caller's variables.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_AfterLabelEditEventHandler(ref short Cancel, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string NewString);
    
    /// <summary>
    /// Collapse, Expand, NodeClick and NodeCheck all share this Node-only shape but have distinct
    /// delegate types. One method can still be converted to any of them, while the event types stay
    /// separate.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_CollapseEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Node Node);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_ExpandEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Node Node);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_NodeClickEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Node Node);
    
    /// <summary>
    /// KeyCode stays by reference and Shift by value, mirroring KeyDown exactly.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
    
    /// <summary>
    /// Only KeyAscii, by reference, as in the interface's KeyPress.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_KeyPressEventHandler(ref short KeyAscii);
    
    /// <summary>
    /// x and y stay int with the pixel alias, matching the interface. The drag delegates further
    /// down use float.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_MouseDownEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_MouseMoveEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_MouseUpEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    
    /// <summary>
    /// Parameterless, so any void method with no arguments converts to it.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_ClickEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_DblClickEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_NodeCheckEventHandler([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Node Node);
    
    /// <summary>
    /// Keeps [In] [Out] on each ref parameter to match OLEStartDrag in the interface.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_OLEStartDragEventHandler([In()] [Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [In()] [Out()] ref int AllowedEffects);
    
    /// <summary>
    /// DefaultCursors stays bool here, so a handler sets it with true or false, and the
    /// VARIANT_BOOL conversion happens at the COM boundary.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_OLEGiveFeedbackEventHandler([In()] [Out()] ref int Effect, [In()] [Out()] ref bool DefaultCursors);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_OLESetDataEventHandler([In()] [Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [In()] [Out()] ref short DataFormat);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_OLECompleteDragEventHandler([In()] [Out()] ref int Effect);
    
    /// <summary>
    /// Seven parameters, all ref, in the same order as the interface's OLEDragOver. Delegate calls
    /// are positional, so reordering them would pair the wrong values.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_OLEDragOverEventHandler([In()] [Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [In()] [Out()] ref int Effect, [In()] [Out()] ref short Button, [In()] [Out()] ref short Shift, [In()] [Out()] ref float x, [In()] [Out()] ref float y, [In()] [Out()] ref short State);
    
    /// <summary>
    /// The six-parameter drag-drop form: the drag-over delegate without State.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ITreeViewEvents_OLEDragDropEventHandler([In()] [Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref DataObject Data, [In()] [Out()] ref int Effect, [In()] [Out()] ref short Button, [In()] [Out()] ref short Shift, [In()] [Out()] ref float x, [In()] [Out()] ref float y);
    
    /// <summary>
    /// No InterfaceType attribute is given, so the runtime treats this ComImport interface as dual.
    /// Calls go through vtable slots in declaration order, and moving a method would call the wrong
    /// slot. Without PreserveSig, a failing HRESULT from any member is thrown as an exception.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)4304))]
    [System.Runtime.InteropServices.GuidAttribute("2334D2B1-713E-11CF-8AE5-00AA00C00905")]
    [System.Runtime.InteropServices.ComImport()]
    public interface IVBDataObject
    {
        
        /// <summary>
        /// Takes and returns nothing. A failure surfaces only as an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void Clear();
        
        /// <summary>
        /// The result comes back as a VARIANT (UnmanagedType.Struct) and is converted to an object,
        /// so the caller must check its runtime type. sFormat is a 16-bit format number.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(2)][return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetData([In()] short sFormat);
        
        /// <summary>
        /// Returns a bool converted from VARIANT_BOOL, so a caller can test a format number with it
        /// before asking GetData for that format.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        bool GetFormat([In()] short sFormat);
        
        /// <summary>
        /// Both arguments are optional VARIANTs. [Optional] lets callers that support it omit
        /// either one, typically by passing Type.Missing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void SetData([In()] [Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vValue, [In()] [Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vFormat);
    }
    
    /// <summary>
    /// Also dual by default. Inheriting IEnumerable lets foreach walk the collection through the
    /// GetEnumerator declared last. DispIds here start at 2, and vtable calls map by declaration
    /// order.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)4304))]
    [System.Runtime.InteropServices.GuidAttribute("2334D2B3-713E-11CF-8AE5-00AA00C00905")]
    [System.Runtime.InteropServices.ComImport()]
    public interface IVBDataObjectFiles : System.Collections.IEnumerable
    {
        
        /// <summary>
        /// bstrFilename crosses as a BSTR. vIndex is an optional VARIANT, so any value convertible
        /// to a VARIANT can be passed, or none.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void Add([In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrFilename, [In()] [Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vIndex);
        
        /// <summary>
        /// Same name as IVBDataObject.Clear but a different interface and DispId (3 here, 1 there).
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void Clear();
        
        /// <summary>
        /// Unlike in Add, vIndex is required here. It goes as a VARIANT, so how it is interpreted
        /// is decided by the COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void Remove([In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vIndex);
        
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM, and FHidden hides the member. The
        /// custom marshaler converts the COM IEnumVARIANT into a managed IEnumerator. `new`
        /// replaces IEnumerable.GetEnumerator so this marshalled version is the one used. The
        /// assembly name in MarshalType must resolve exactly, or the call fails when it is made.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Each member is sent to the control as its integer value, so the numbers must not change. A
    /// value outside 0 to 2 can still be cast to this enum and passed, and the control alone
    /// decides what to do with it.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)528))]
    [System.Runtime.InteropServices.GuidAttribute("DD9DA667-8594-11D1-B16A-00C0F0283628")]
    public enum ImageComboStyleConstants
    {
        
        /// <summary>
        /// 0 is also the enum type's default, so an unset field of this type means
        /// ImgCboDropdownCombo.
        /// </summary>
        ImgCboDropdownCombo = 0,
        
        ImgCboSimpleCombo = 1,
        
        ImgCboDropdownList = 2,
    }
    
    /// <summary>
    /// A ComImport class: new ImageComboClass() creates the COM object registered under this GUID,
    /// and the runtime supplies every member below. ClassInterfaceType.None means no class
    /// interface is generated, so callers go through the implemented interfaces. The
    /// ComSourceInterfaces string names the event source interface; entries are separated by null
    /// characters, and the list ends with a double null.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)38))]
    [System.Runtime.InteropServices.GuidAttribute("DD9DA666-8594-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("MSComctlLib.DImageComboEvents\0\0")]
    [System.Runtime.InteropServices.ComImport()]
    public class ImageComboClass : ImageCombo, DImageComboEvents_Event, IImageCombo
    {
        /// <summary>
        /// The runtime provides add and remove for these extern events through the source interface
        /// named above. Handlers must use the DImageComboEvents delegate types, which are separate
        /// from the ITreeViewEvents ones even where the event names match.
        /// </summary>
        public virtual extern event DImageComboEvents_OLEDragDropEventHandler OLEDragDrop;
        public virtual extern event DImageComboEvents_OLEDragOverEventHandler OLEDragOver;
        public virtual extern event DImageComboEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public virtual extern event DImageComboEvents_OLESetDataEventHandler OLESetData;
        public virtual extern event DImageComboEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public virtual extern event DImageComboEvents_OLEStartDragEventHandler OLEStartDrag;
        public virtual extern event DImageComboEvents_KeyPressEventHandler KeyPress;
        public virtual extern event DImageComboEvents_KeyUpEventHandler KeyUp;
        public virtual extern event DImageComboEvents_KeyDownEventHandler KeyDown;
        public virtual extern event DImageComboEvents_ClickEventHandler Click;
        /// <summary>
        /// Dropdown and Change have no counterpart among the ITreeViewEvents methods.
        /// </summary>
        public virtual extern event DImageComboEvents_DropdownEventHandler Dropdown;
        public virtual extern event DImageComboEvents_ChangeEventHandler Change;
        
        /// <summary>
        /// SpecialName marks this as a property accessor, and the let_ form assigns by value. -512
        /// is the stock Font DispId, and the font crosses as an IFontDisp interface pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.CompilerServices.SpecialName]
        [System.Runtime.InteropServices.DispIdAttribute(-512)]
        public virtual extern void let_Font([In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.ComAliasName("stdole.IFontDisp")] stdole.IFontDisp ppFont);
        
        /// <summary>
        /// The image list is typed as plain object marshalled as IDispatch, so any object compiles
        /// here. At run time, marshalling needs it to expose IDispatch.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.CompilerServices.SpecialName]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern void let_ImageList([In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object ppImageList);
        
        /// <summary>
        /// The icon crosses as an IPictureDisp interface pointer under DispId 10.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.CompilerServices.SpecialName]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual extern void let_MouseIcon([In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);
        
        /// <summary>
        /// Unlike the other let_ accessors, the value is a VARIANT passed by reference. It is
        /// marked [In] only, so the caller should not expect the variable to change after the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.CompilerServices.SpecialName]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        public virtual extern void let_SelectedItem([In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object ppIComboItem);
        
        /// <summary>
        /// -552 is the standard DISPID_ABOUTBOX, and FHidden hides it from browsers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// Returns a ComboItem interface pointer wrapped for managed use. A null pointer from the
        /// control comes back as null, so callers must check before using it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(30)][return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern ComboItem GetFirstVisible();
        
        /// <summary>
        /// -550 is the stock Refresh DispId.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-550)]
        public virtual extern void Refresh();
        
        /// <summary>
        /// DispId 1552 also appears on OLESetData in ITreeViewEvents. DispIds are scoped to one
        /// interface, so the shared number does not link the two.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(1552)]
        public virtual extern void OLEDrag();
    }
    
    /// <summary>
    /// Unlike most enums here, this one has no TypeLibType attribute. Its members still reach COM
    /// as the plain integers 0 to 3.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("2C247F20-8591-11D1-B16A-00C0F0283628")]
    public enum ImageDrawConstants
    {
        
        /// <summary>
        /// Zero is the enum default, so an unassigned value of this type is imlNormal.
        /// </summary>
        imlNormal = 0,
        
        imlTransparent = 1,
        
        imlSelected = 2,
        
        imlFocus = 3,
    }
    
    /// <summary>
    /// Same ComImport pattern as ImageComboClass: construction creates the registered COM object,
    /// and events come through the source interface named in ComSourceInterfaces.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)38))]
    [System.Runtime.InteropServices.GuidAttribute("2C247F23-8591-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("MSComctlLib.ImageListEvents\0\0")]
    [System.Runtime.InteropServices.ComImport()]
    public class ImageListClass : ImageList, ImageListEvents_Event, IImageList
    {
        
        /// <summary>
        /// Key1 and Key2 are VARIANTs passed by reference with [In] only, so they are sent to the
        /// control but not copied back. The result is an IPictureDisp, and because PreserveSig is
        /// absent, failures arrive as exceptions.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(6)][return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)][return: System.Runtime.InteropServices.ComAliasName("stdole.IPictureDisp")]
        public virtual extern stdole.IPictureDisp Overlay([In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Key1, [In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Key2);
        
        /// <summary>
        /// Shares DispId -552 with ImageComboClass.AboutBox. DispIds are looked up per object, so
        /// the two do not clash.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        public virtual extern void AboutBox();
    }
    
    /// <summary>
    /// Only 0 and 1 are defined, but a cast can supply other integers, which pass to the control
    /// unchanged.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("C74190B0-8589-11D1-B16A-00C0F0283628")]
    public enum LabelEditConstants
    {
        
        tvwAutomatic = 0,
        
        tvwManual = 1,
    }
    
    /// <summary>
    /// Values 0 to 2 go to COM as plain integers, with lvwNone as the zero default.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("BDD1F041-858B-11D1-B16A-00C0F0283628")]
    public enum ListArrangeConstants
    {
        
        lvwNone = 0,
        
        lvwAutoLeft = 1,
        
        lvwAutoTop = 2,
    }
    
    /// <summary>
    /// Right is 1 and Center is 2, so code that maps from another alignment enum must not assume a
    /// left, center, right order of values.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("BDD1F046-858B-11D1-B16A-00C0F0283628")]
    public enum ListColumnAlignmentConstants
    {
        
        lvwColumnLeft = 0,
        
        lvwColumnRight = 1,
        
        lvwColumnCenter = 2,
    }
    
    /// <summary>
    /// Two values. An unset field defaults to lvwWhole (0).
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("BDD1F048-858B-11D1-B16A-00C0F0283628")]
    public enum ListFindItemHowConstants
    {
        
        lvwWhole = 0,
        
        lvwPartial = 1,
    }
    
    /// <summary>
    /// lvwTag is 2, after lvwText 0 and lvwSubItem 1. A stored number changes meaning if these are
    /// reordered.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("BDD1F047-858B-11D1-B16A-00C0F0283628")]
    public enum ListFindItemWhereConstants
    {
        
        lvwText = 0,
        
        lvwSubItem = 1,
        
        lvwTag = 2,
    }
    
    /// <summary>
    /// Has ClassInterfaceType.None and no ComSourceInterfaces attribute, so this wrapper declares
    /// no event source and is used through ListImage and IImage.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("2C247F27-8591-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImport()]
    public class ListImageClass : ListImage, IImage
    {
        
        /// <summary>
        /// Tag is a by-value VARIANT, so any object that converts to a VARIANT can be stored under
        /// DispId 6.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.CompilerServices.SpecialName]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern void let_Tag([In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object pvTag);
        
        /// <summary>
        /// hDC is a 32-bit int under the OLE_HANDLE alias, not an IntPtr, so the handle value
        /// passed must fit in 32 bits. x, y and Style are optional VARIANTs passed by reference
        /// with [In] only, so the caller's variables are not updated.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern void Draw([In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_HANDLE")] int hDC, [In()] [Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object x, [In()] [Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object y, [In()] [Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Style);
        
        /// <summary>
        /// Takes no arguments and returns the image as an IPictureDisp interface. Because
        /// PreserveSig is absent, a failing HRESULT becomes an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.IPictureDisp")]
        public virtual extern stdole.IPictureDisp ExtractIcon();
    }
}
