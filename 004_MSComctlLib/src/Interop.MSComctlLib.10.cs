/*
 * Declares the managed interop surface for a COM common-controls library: a dispatch-only event
 * interface for the list view, one delegate per event, runtime-implemented wrapper classes for
 * tree nodes, node collections, status-bar panels and panel collections, and several enums whose
 * values cross to the controls as plain integers. The control raises each event by calling Invoke
 * with a DispId on a managed object that implements ListViewEvents. Each delegate has the same
 * parameter list as the event method of the same name. Calls on the *Class wrappers have no
 * managed body; the runtime forwards them to the underlying COM object. The managed side keeps no
 * state of its own.
 */
namespace MSComctlLib {


    /// <summary>
    /// Event source interface for the list view. InterfaceIsIDispatch makes it dispatch-only, so the control
    /// raises each event by DispId through IDispatch::Invoke. Method order and names do not bind
    /// anything, but each DispId must match the control's type library or that event never reaches
    /// the handler. Flags 4224 (0x1000 | 0x80) mark it dispatchable and non-extensible.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4224)))]
    [System.Runtime.InteropServices.GuidAttribute("BDD1F04A-858B-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface ListViewEvents {
        
        /// <summary>
        /// DispId 1. Cancel is passed by reference, so whatever the handler leaves in it is read
        /// back by the control after Invoke returns. A handler that does not touch it returns the
        /// value the control sent in.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void BeforeLabelEdit(ref short Cancel);
        
        /// <summary>
        /// DispId 2. Both arguments are by reference: the handler can set Cancel and can also
        /// replace the edited text, and the control reads both back. A null string crosses as a
        /// null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void AfterLabelEdit(ref short Cancel, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string NewString);
        
        /// <summary>
        /// DispId 3. The header arrives as an interface pointer that the runtime wraps as a
        /// ColumnHeader, so the handler works with the control's own object through COM calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void ColumnClick([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ColumnHeader ColumnHeader);
        
        /// <summary>
        /// DispId 4. This has the same one-interface parameter shape as ItemCheck, which has DispId
        /// 5. Only the DispId decides which of the two a raised event reaches.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void ItemClick([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ListItem Item);
        
        /// <summary>
        /// -602 is the standard stock KeyDown id. The stock ids run from -600 to -607: Click -600,
        /// DblClick -601, KeyDown -602, KeyPress -603, KeyUp -604, MouseDown -605, MouseMove -606,
        /// MouseUp -607. KeyCode is by reference, so a handler can change it and the control reads
        /// the new value back. Shift is by value, so changing it has no effect outside the handler.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-602)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void KeyDown(ref short KeyCode, short Shift);
        
        /// <summary>
        /// The signature is identical to KeyDown, so only -604 against -602 separates the two.
        /// Swapping those two ids would send key-up events to the key-down handler without any type
        /// error.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-604)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void KeyUp(ref short KeyCode, short Shift);
        
        /// <summary>
        /// -603 falls numerically between KeyDown and KeyUp even though it is declared after both.
        /// KeyAscii is the single argument and is by reference, so the value the handler leaves is
        /// the one the control sees.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-603)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void KeyPress(ref short KeyAscii);
        
        /// <summary>
        /// Button and Shift are shorts passed by value. The ComAliasName on x and y only records
        /// the type-library alias name. They still marshal as 32-bit ints.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-605)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void MouseDown(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);

        /// <summary>
        /// MouseDown, MouseMove and MouseUp share exactly the same four parameters, so -606 is the
        /// only thing that routes an event here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-606)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void MouseMove(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// Same shape as MouseDown and MouseMove, routed by the stock id -607.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-607)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void MouseUp(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// Stock id -600 with no arguments, so nothing is passed back to the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-600)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void Click();
        
        /// <summary>
        /// Stock id -601. Like Click it carries no arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-601)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void DblClick();
        
        /// <summary>
        /// DispId 1550. Data and AllowedEffects are marked In and Out and passed by reference, so
        /// the handler may replace the data object or change the effect mask, and the control sees
        /// the result. The int is wide enough for the OLEDropEffectConstants values, including the
        /// sign-bit scroll value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1550)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void OLEStartDrag([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref DataObject Data, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int AllowedEffects);
        
        /// <summary>
        /// DispId 1551. A by-reference bool in COM interop marshals as VARIANT_BOOL by default,
        /// where true is -1 and false is 0. Any nonzero value coming in reads as true.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1551)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void OLEGiveFeedback([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int Effect, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool DefaultCursors);
        
        /// <summary>
        /// DispId 1552. DataFormat is a by-reference short, so a handler can read it and rewrite it
        /// in the same call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void OLESetData([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref DataObject Data, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short DataFormat);
        
        /// <summary>
        /// DispId 1553. This takes only the Effect value, by reference.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1553)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void OLECompleteDrag([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int Effect);
        
        /// <summary>
        /// DispId 1554. All seven arguments are by reference. x and y here are floats with no pixel
        /// alias, unlike the int pixel coordinates of the mouse events, so no unit is recorded for
        /// them. State is the one argument OLEDragDrop lacks.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1554)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void OLEDragOver([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref DataObject Data, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int Effect, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short Button, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short Shift, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref float x, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref float y, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short State);
        
        /// <summary>
        /// DispId 1555. The parameter list is the same as OLEDragOver minus the trailing State,
        /// which makes six by-reference arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1555)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void OLEDragDrop([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref DataObject Data, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int Effect, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short Button, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short Shift, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref float x, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref float y);
        
        /// <summary>
        /// DispId 5 is declared last, after the drag ids in the 1550s.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void ItemCheck([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ListItem Item);
    }
    

    /// <summary>
    /// ComVisible(false) keeps the delegate out of COM type-library export. When several handlers
    /// are combined into one multicast delegate, each call gets the same by-reference variable. So
    /// each handler sees the Cancel left by the previous handler, and the last write is what is
    /// returned.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_BeforeLabelEditEventHandler(ref short Cancel);
    
    /// <summary>
    /// The MarshalAs on NewString repeats the BSTR marshaling of the interface method, so the
    /// delegate and AfterLabelEdit have the same marshaling metadata.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_AfterLabelEditEventHandler(ref short Cancel, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string NewString);
    
    /// <summary>
    /// Same single interface-typed parameter as ListViewEvents.ColumnClick.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_ColumnClickEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ColumnHeader ColumnHeader);
    
    /// <summary>
    /// This shape, a single ListItem, is reused by ItemCheckEventHandler.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_ItemClickEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ListItem Item);
    
    /// <summary>
    /// KeyCode stays by reference here as well. A handler that changes it changes the variable
    /// passed to the delegate call.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
    
    /// <summary>
    /// This is the one key delegate without a Shift parameter.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_KeyPressEventHandler(ref short KeyAscii);
    
    /// <summary>
    /// The four parameters match MouseMove and MouseUp exactly. Even so, the three delegate types
    /// are distinct, and one cannot be assigned to another without wrapping.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_MouseDownEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);

    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_MouseMoveEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_MouseUpEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_YPOS_PIXELS")] int y);
    
    /// <summary>
    /// No parameters, which is also the case for DblClickEventHandler.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_ClickEventHandler();
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_DblClickEventHandler();
    
    /// <summary>
    /// The In and Out attributes carry over from OLEStartDrag, so the delegate's metadata matches
    /// the event method's in-and-out marshaling.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_OLEStartDragEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref DataObject Data, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int AllowedEffects);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_OLEGiveFeedbackEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int Effect, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool DefaultCursors);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_OLESetDataEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref DataObject Data, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short DataFormat);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_OLECompleteDragEventHandler([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int Effect);
    
    /// <summary>
    /// This is the longest handler shape in the file: seven by-reference values, ending with State.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_OLEDragOverEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref DataObject Data, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int Effect, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short Button, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short Shift, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref float x, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref float y, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short State);
    
    /// <summary>
    /// Same as OLEDragOverEventHandler without State.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_OLEDragDropEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref DataObject Data, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int Effect, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short Button, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref short Shift, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref float x, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref float y);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void ListViewEvents_ItemCheckEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ListItem Item);

    /// <summary>
    /// A COM class imported by its CLSID. Creating it with new asks COM for an instance of that
    /// class. ClassInterfaceType.None means no class interface is generated, so callers reach it
    /// through INode or Node. DefaultMember names _ObjectDefault as the member that late-bound
    /// reflection uses when no member name is given.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.GuidAttribute("C74190B9-8589-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Reflection.DefaultMemberAttribute("_ObjectDefault")]
    public class NodeClass : INode, Node {
        
        /// <summary>
        /// DispId 18. The object argument marshals as a VARIANT, so any value type or object can be
        /// stored. A string goes as a BSTR, an int as a 4-byte integer, and null as an empty
        /// VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void let_Tag([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] object pvTag);
        
        /// <summary>
        /// DispId 21. Without PreserveSig, a failing HRESULT from the control is thrown as an
        /// exception, and the method's out-retval parameter becomes the return value. The picture
        /// arrives as an IPictureDisp interface, and a null pointer arrives as null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.IPictureDisp")]
        public virtual extern stdole.IPictureDisp CreateDragImage();

        /// <summary>
        /// DispId 22. The bool return follows the same HRESULT-to-exception rule as
        /// CreateDragImage, and it is converted from the COM boolean the control returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern bool EnsureVisible();

    }

    /// <summary>
    /// Implementing IEnumerable lets foreach walk the collection through GetEnumerator. Unlike
    /// NodeClass, no default member is declared.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.GuidAttribute("0713E8C0-850A-101B-AFC0-4210102A8DA7")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class NodesClass : INodes, Nodes, System.Collections.IEnumerable {
        
        /// <summary>
        /// DispId 2. All six arguments are optional VARIANTs passed by reference. For each one left
        /// out, System.Type.Missing marshals as the standard omitted-argument VARIANT. The new node
        /// comes back as a Node interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Node Add([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] ref object Relative, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] ref object Relationship, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] ref object Key, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] ref object Text, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] ref object Image, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] ref object SelectedImage);
        
        /// <summary>
        /// DispId 3. This takes no arguments and returns nothing, so an exception is the only sign
        /// of failure.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Clear();
        
        /// <summary>
        /// DispId 4. Index is a VARIANT, so a number or a string can be passed, and the control
        /// decides how to read it. Lookup failures arrive as exceptions from the failing HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Node get_Item([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] ref object Index);
        
        /// <summary>
        /// This setter shares DispId 4 with get_Item: the two are the get and put halves of one
        /// dispatch property. Changing the id on only one of them splits the property in two.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void set_Item([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] ref object Index, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] Node ppNode);
        
        /// <summary>
        /// DispId 5. Index is a by-reference VARIANT, just as in get_Item.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Remove([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] ref object Index);
        
        /// <summary>
        /// -4 is the standard new-enum id. The custom marshaler wraps the returned IEnumVARIANT as
        /// an IEnumerator, so each Current is an object that callers cast to Node. The string
        /// pieces join into a single assembly-qualified type name, and one wrong character keeps
        /// the marshaler type from loading.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Cust" +
            "omMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// The Guid identifies the enum in the type library. Values cross as their int. C# does not
    /// range-check casts, so (MousePointerConstants)20 compiles and passes 20 through unchanged.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("76B523C1-8579-11D1-B16A-00C0F0283628")]    
    public enum MousePointerConstants {
        
        /// <summary>
        /// At 0 this is also default(MousePointerConstants), the value an unset field or a new
        /// array element holds.
        /// </summary>
        ccDefault = 0,
        
        ccArrow = 1,
        
        ccCross = 2,
        
        ccIBeam = 3,
        
        ccIcon = 4,
        
        ccSize = 5,
        
        /// <summary>
        /// The four size members take the contiguous values 6 to 9 between ccSize and ccUpArrow.
        /// </summary>
        ccSizeNESW = 6,
        
        ccSizeNS = 7,
        
        ccSizeNWSE = 8,
        
        ccSizeEW = 9,
        
        ccUpArrow = 10,
        
        ccHourglass = 11,
        
        ccNoDrop = 12,
        
        ccArrowHourglass = 13,
        
        ccArrowQuestion = 14,
        
        ccSizeAll = 15,
        
        /// <summary>
        /// Jumping to 99 leaves 16 through 98 unnamed. Enum.IsDefined returns false for those
        /// values, and ToString prints just the number.
        /// </summary>
        ccCustom = 99,
    }

    /// <summary>
    /// There are only two members, and nothing here restricts the value to them.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("D8898460-742F-11CF-8AEA-00AA00C00905")]
    public enum OLEDragConstants {
        
        /// <summary>
        /// At 0 this is the value of a field of this enum that was never assigned.
        /// </summary>
        ccOLEDragManual = 0,
        
        ccOLEDragAutomatic = 1,
    }

    [System.Runtime.InteropServices.GuidAttribute("D8898461-742F-11CF-8AEA-00AA00C00905")]
    public enum OLEDropConstants {
        
        /// <summary>
        /// At 0 this is the enum's default value.
        /// </summary>
        ccOLEDropNone = 0,

        ccOLEDropManual = 1,
    }

    /// <summary>
    /// Copy (1), Move (2) and Scroll (the sign bit) are separate bits, so OR-combinations stay
    /// unambiguous. For example, Copy | Move is 3, and Copy | Scroll is -2147483647, which is
    /// 0x80000001. There is no [Flags] attribute, so ToString on 3 prints "3" rather than a list of
    /// names.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("D8898463-742F-11CF-8AEA-00AA00C00905")]
    public enum OLEDropEffectConstants {

        ccOLEDropEffectNone = 0,

        ccOLEDropEffectCopy = 1,

        ccOLEDropEffectMove = 2,

        /// <summary>
        /// This equals int.MinValue, the sign bit. Test for it with (value &amp;
        /// ccOLEDropEffectScroll) != 0. Any value that contains it is negative, so a check such as
        /// value &gt; 0 misreads a combination that includes it.
        /// </summary>
        ccOLEDropEffectScroll = -2147483648,
    }

    /// <summary>
    /// Two members, with horizontal at 0 as the default.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("76B523C4-8579-11D1-B16A-00C0F0283628")]
    public enum OrientationConstants {
        
        ccOrientationHorizontal = 0,
        
        ccOrientationVertical = 1,
    }

    /// <summary>
    /// Three members numbered from 0. They share the sbr prefix with the other panel enums in this
    /// file.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("8E3867A6-8586-11D1-B16A-00C0F0283628")]
    public enum PanelAlignmentConstants {

        /// <summary>
        /// At 0 this is the default value.
        /// </summary>
        sbrLeft = 0,
        
        sbrCenter = 1,
        
        sbrRight = 2,
    }

    /// <summary>
    /// Values run from 0 to 2. An unset field holds sbrNoAutoSize.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("8E3867A7-8586-11D1-B16A-00C0F0283628")]
    public enum PanelAutoSizeConstants {

        sbrNoAutoSize = 0,
        
        sbrSpring = 1,
        
        sbrContents = 2,
    }

    /// <summary>
    /// Values run from 0 to 2, with sbrNoBevel at 0 as the default.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("8E3867A8-8586-11D1-B16A-00C0F0283628")]
    public enum PanelBevelConstants {
        
        sbrNoBevel = 0,
        
        sbrInset = 1,
        
        sbrRaised = 2,
    }

    /// <summary>
    /// Like NodeClass, this is a COM class imported by CLSID, with no generated class interface and
    /// _ObjectDefault as its reflection default member. The order in which the attributes are
    /// listed has no effect.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.GuidAttribute("8E3867AB-8586-11D1-B16A-00C0F0283628")]
    [System.Reflection.DefaultMemberAttribute("_ObjectDefault")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class PanelClass : IPanel, Panel {
        
        /// <summary>
        /// DispId 14, where NodeClass's let_Tag has 18. DispIds are scoped to each interface, so
        /// the same member name can carry a different id on another type. The value marshals as a
        /// VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void let_Tag([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] object pvTag);
        
        /// <summary>
        /// DispId 9. The picture is passed as an IPictureDisp interface pointer, and a null
        /// reference is passed as a null pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void let_Picture([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.IPictureDisp")] [System.Runtime.InteropServices.InAttribute()] stdole.IPictureDisp ppPicture);
    }

    /// <summary>
    /// Eight members run contiguously from 0 to 7, so any value in that range has a name.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("8E3867A9-8586-11D1-B16A-00C0F0283628")]
    public enum PanelStyleConstants {

        /// <summary>
        /// At 0 this is the default for an unset field.
        /// </summary>
        sbrText = 0,
        
        sbrCaps = 1,
        
        sbrNum = 2,
        
        sbrIns = 3,
        
        sbrScrl = 4,
        
        sbrTime = 5,
        
        sbrDate = 6,
        
        sbrKana = 7,
    }

    /// <summary>
    /// This has the same collection shape as NodesClass, with Panel in place of Node, and
    /// IEnumerable again enables foreach.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.GuidAttribute("8E3867A5-8586-11D1-B16A-00C0F0283628")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class PanelsClass : IPanels, Panels, System.Collections.IEnumerable {
        
        /// <summary>
        /// DispId 2. All five arguments are optional by-reference VARIANTs. Style is typed as
        /// object rather than PanelStyleConstants, so a boxed enum member is sent as a VARIANT
        /// holding its underlying int; for example, sbrTime goes as 5. Omitted arguments take
        /// System.Type.Missing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Panel Add([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] ref object Index, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] ref object Key, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] ref object Text, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] ref object Style, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] ref object Picture);
        
        /// <summary>
        /// DispId 3. Like NodesClass.Clear, it takes no arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Clear();
        
        /// <summary>
        /// DispId 4. The index is a VARIANT read by the control, and the panel comes back as a
        /// Panel interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Panel get_Item([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] ref object Index);
        
        /// <summary>
        /// This shares DispId 4 with get_Item as the put half of the same property, and the panel
        /// is passed as an interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void set_Item([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] ref object Index, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] Panel ppPanel);
        
        /// <summary>
        /// DispId 5. The index is a by-reference VARIANT, with the same form used by get_Item.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Remove([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] ref object Index);
        
        /// <summary>
        /// FHidden keeps the enumerator out of object browsers. It
        /// does not stop the enumerator from being called.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVa" +
            "riantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyTo" +
            "ken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Four tab placements run from 0 to 3 with the tab prefix. The values pass to the control as
    /// ints.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("1EFB6592-857C-11D1-B16A-00C0F0283628")]    
    public enum PlacementConstants {
        
        /// <summary>
        /// At 0 this is the default placement for an unset field.
        /// </summary>
        tabPlacementTop = 0,
        
        tabPlacementBottom = 1,

        tabPlacementLeft = 2,

        tabPlacementRight = 3,
    }
}
