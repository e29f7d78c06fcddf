/*
 * Forwards calls on three event interfaces (LabelControlEvents, MultiPageEvents and
 * MdcCheckBoxEvents) to delegates that other code in the assembly assigns. Each helper class
 * implements one interface. When a method of that interface is called, the helper checks the
 * public delegate field for that event and, if it is set, calls it with the same arguments in the
 * same order. The constructors set every delegate to null and m_dwCookie to 0, so nothing is
 * forwarded until a handler is assigned. The classes are internal and their fields public, so any
 * code in the assembly can set, replace or clear a handler at any time. ClassInterfaceType.None
 * means COM sees only the implemented event interface, not a generated class interface.
 */
namespace MSForms
{
    using System.Runtime.InteropServices;

    /// Support classes for the LabelControlEvents event interface
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class LabelControlEvents_SinkHelper : LabelControlEvents
    {
        /// <summary>
        /// Starts at 0 from the constructor. It is public, so any code in the assembly that holds
        /// the helper can read or set it.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// There is one delegate field per event of the interface. These are plain fields, not C#
        /// events, so assigning with = replaces whatever handler was there, and a null field means
        /// the event is dropped.
        /// </summary>
        public LabelControlEvents_MouseUpEventHandler m_MouseUpDelegate;
        public LabelControlEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public LabelControlEvents_MouseDownEventHandler m_MouseDownDelegate;
        public LabelControlEvents_ErrorEventHandler m_ErrorDelegate;
        public LabelControlEvents_DblClickEventHandler m_DblClickDelegate;
        public LabelControlEvents_ClickEventHandler m_ClickDelegate;
        public LabelControlEvents_BeforeDropOrPasteEventHandler m_BeforeDropOrPasteDelegate;
        public LabelControlEvents_BeforeDragOverEventHandler m_BeforeDragOverDelegate;
        /// <summary>
        /// Button, Shift, X and Y pass through unchanged. For example, a call with 1, 0, 12.5, 40
        /// reaches the handler as 1, 0, 12.5, 40.
        /// </summary>
        public void MouseUp(short Button, short Shift, float X, float Y)
        {
            // The null test turns an unassigned event into a no-op instead of a
            // NullReferenceException. Every forwarding method in this document uses the same
            // guard.
            if (m_MouseUpDelegate != null)
                m_MouseUpDelegate(Button, Shift, X, Y);
        }
        public void MouseMove(short Button, short Shift, float X, float Y)
        {
            if (m_MouseMoveDelegate != null)
                m_MouseMoveDelegate(Button, Shift, X, Y);
        }
        public void MouseDown(short Button, short Shift, float X, float Y)
        {
            if (m_MouseDownDelegate != null)
                m_MouseDownDelegate(Button, Shift, X, Y);
        }
        /// <summary>
        /// All seven arguments are forwarded in declaration order. The helper itself never reads or
        /// changes any of them.
        /// </summary>
        public void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay)
        {
            if (m_ErrorDelegate != null)
                m_ErrorDelegate(Number, Description, SCode, Source, HelpFile, HelpContext, CancelDisplay);
        }
        public void DblClick(ReturnBoolean Cancel)
        {
            if (m_DblClickDelegate != null)
                m_DblClickDelegate(Cancel);
        }
        /// <summary>
        /// This event takes no arguments. If the delegate combines several handlers, each runs in
        /// the order it was combined.
        /// </summary>
        public void Click()
        {
            if (m_ClickDelegate != null)
                m_ClickDelegate();
        }
        /// <summary>
        /// Each drag method keeps its own interface's argument order. Here Action comes second,
        /// while BeforeDragOver puts DragState fifth.
        /// </summary>
        public void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift)
        {
            if (m_BeforeDropOrPasteDelegate != null)
                m_BeforeDropOrPasteDelegate(Cancel, Action, Data, X, Y, Effect, Shift);
        }
        public void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift)
        {
            if (m_BeforeDragOverDelegate != null)
                m_BeforeDragOverDelegate(Cancel, Data, X, Y, DragState, Effect, Shift);
        }
        /// <summary>
        /// The constructor is internal, so only this assembly can create a helper. The cookie is
        /// set to 0 and every handler to null, the same values the fields would hold by default.
        /// </summary>
        internal LabelControlEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_MouseUpDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
            m_ErrorDelegate = null;
            m_DblClickDelegate = null;
            m_ClickDelegate = null;
            m_BeforeDropOrPasteDelegate = null;
            m_BeforeDragOverDelegate = null;
        }
    }

    /// Support classes for the MultiPageEvents event interface
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class MultiPageEvents_SinkHelper : MultiPageEvents
    {
        /// <summary>
        /// As in the label helper, this starts at 0 and can be read or set by any code in the
        /// assembly.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// There are seventeen delegate fields, one per MultiPageEvents method, and each is read
        /// only by the method with the same event name.
        /// </summary>
        public MultiPageEvents_ZoomEventHandler m_ZoomDelegate;
        public MultiPageEvents_ScrollEventHandler m_ScrollDelegate;
        public MultiPageEvents_RemoveControlEventHandler m_RemoveControlDelegate;
        public MultiPageEvents_MouseUpEventHandler m_MouseUpDelegate;
        public MultiPageEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public MultiPageEvents_MouseDownEventHandler m_MouseDownDelegate;
        public MultiPageEvents_LayoutEventHandler m_LayoutDelegate;
        public MultiPageEvents_KeyUpEventHandler m_KeyUpDelegate;
        public MultiPageEvents_KeyPressEventHandler m_KeyPressDelegate;
        public MultiPageEvents_KeyDownEventHandler m_KeyDownDelegate;
        public MultiPageEvents_ErrorEventHandler m_ErrorDelegate;
        public MultiPageEvents_DblClickEventHandler m_DblClickDelegate;
        public MultiPageEvents_ClickEventHandler m_ClickDelegate;
        public MultiPageEvents_ChangeEventHandler m_ChangeDelegate;
        public MultiPageEvents_BeforeDropOrPasteEventHandler m_BeforeDropOrPasteDelegate;
        public MultiPageEvents_BeforeDragOverEventHandler m_BeforeDragOverDelegate;
        public MultiPageEvents_AddControlEventHandler m_AddControlDelegate;
        /// <summary>
        /// Percent is passed by ref into this method and on to the handler. A value the handler
        /// writes, say 150 in place of 100, is what the caller reads back. With no handler, Percent
        /// is left as given.
        /// </summary>
        public void Zoom(int Index, ref short Percent)
        {
            if (m_ZoomDelegate != null)
                m_ZoomDelegate(Index, ref Percent);
        }
        /// <summary>
        /// All seven arguments are forwarded in order. For example, Index 2, RequestDx 0, RequestDy
        /// 15 reach the handler as 2, 0, 15.
        /// </summary>
        public void Scroll(int Index, fmScrollAction ActionX, fmScrollAction ActionY, float RequestDx, float RequestDy, ReturnSingle ActualDx, ReturnSingle ActualDy)
        {
            if (m_ScrollDelegate != null)
                m_ScrollDelegate(Index, ActionX, ActionY, RequestDx, RequestDy, ActualDx, ActualDy);
        }
        /// <summary>
        /// The parameter named Control shares its name with its type. In the call, Control refers
        /// to the parameter, so the control object itself is passed on.
        /// </summary>
        public void RemoveControl(int Index, Control Control)
        {
            if (m_RemoveControlDelegate != null)
                m_RemoveControlDelegate(Index, Control);
        }
        /// <summary>
        /// Unlike the label and check box versions, the multi-page mouse events carry an Index
        /// first, and it stays the handler's first argument.
        /// </summary>
        public void MouseUp(int Index, short Button, short Shift, float X, float Y)
        {
            if (m_MouseUpDelegate != null)
                m_MouseUpDelegate(Index, Button, Shift, X, Y);
        }
        public void MouseMove(int Index, short Button, short Shift, float X, float Y)
        {
            if (m_MouseMoveDelegate != null)
                m_MouseMoveDelegate(Index, Button, Shift, X, Y);
        }
        public void MouseDown(int Index, short Button, short Shift, float X, float Y)
        {
            if (m_MouseDownDelegate != null)
                m_MouseDownDelegate(Index, Button, Shift, X, Y);
        }
        /// <summary>
        /// Only the Index is forwarded.
        /// </summary>
        public void Layout(int Index)
        {
            if (m_LayoutDelegate != null)
                m_LayoutDelegate(Index);
        }
        /// <summary>
        /// The three key events, and Change below, take no Index, so their arguments alone do not
        /// tell a handler which page was involved.
        /// </summary>
        public void KeyUp(ReturnInteger KeyCode, short Shift)
        {
            if (m_KeyUpDelegate != null)
                m_KeyUpDelegate(KeyCode, Shift);
        }
        public void KeyPress(ReturnInteger KeyAscii)
        {
            if (m_KeyPressDelegate != null)
                m_KeyPressDelegate(KeyAscii);
        }
        public void KeyDown(ReturnInteger KeyCode, short Shift)
        {
            if (m_KeyDownDelegate != null)
                m_KeyDownDelegate(KeyCode, Shift);
        }
        /// <summary>
        /// This has the same shape as the label Error but with Index in front, eight arguments in
        /// all.
        /// </summary>
        public void Error(int Index, short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay)
        {
            if (m_ErrorDelegate != null)
                m_ErrorDelegate(Index, Number, Description, SCode, Source, HelpFile, HelpContext, CancelDisplay);
        }
        public void DblClick(int Index, ReturnBoolean Cancel)
        {
            if (m_DblClickDelegate != null)
                m_DblClickDelegate(Index, Cancel);
        }
        public void Click(int Index)
        {
            if (m_ClickDelegate != null)
                m_ClickDelegate(Index);
        }
        public void Change()
        {
            if (m_ChangeDelegate != null)
                m_ChangeDelegate();
        }
        /// <summary>
        /// Nine arguments are forwarded, with the Control placed third, after Index and Cancel.
        /// </summary>
        public void BeforeDropOrPaste(int Index, ReturnBoolean Cancel, Control Control, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift)
        {
            if (m_BeforeDropOrPasteDelegate != null)
                m_BeforeDropOrPasteDelegate(Index, Cancel, Control, Action, Data, X, Y, Effect, Shift);
        }
        public void BeforeDragOver(int Index, ReturnBoolean Cancel, Control Control, DataObject Data, float X, float Y, fmDragState State, ReturnEffect Effect, short Shift)
        {
            if (m_BeforeDragOverDelegate != null)
                m_BeforeDragOverDelegate(Index, Cancel, Control, Data, X, Y, State, Effect, Shift);
        }
        /// <summary>
        /// This has the same argument shape as RemoveControl: Index, then the Control.
        /// </summary>
        public void AddControl(int Index, Control Control)
        {
            if (m_AddControlDelegate != null)
                m_AddControlDelegate(Index, Control);
        }
        /// <summary>
        /// The helper starts with no handlers, so any of the seventeen events raised before
        /// assignment is ignored.
        /// </summary>
        internal MultiPageEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_ZoomDelegate = null;
            m_ScrollDelegate = null;
            m_RemoveControlDelegate = null;
            m_MouseUpDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
            m_LayoutDelegate = null;
            m_KeyUpDelegate = null;
            m_KeyPressDelegate = null;
            m_KeyDownDelegate = null;
            m_ErrorDelegate = null;
            m_DblClickDelegate = null;
            m_ClickDelegate = null;
            m_ChangeDelegate = null;
            m_BeforeDropOrPasteDelegate = null;
            m_BeforeDragOverDelegate = null;
            m_AddControlDelegate = null;
        }
    }

    /// Support classes for the MdcCheckBoxEvents event interface
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class MdcCheckBoxEvents_SinkHelper : MdcCheckBoxEvents
    {
        /// <summary>
        /// As in the other helpers, this starts at 0 and is public.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// There are twelve delegates, listed in the same order as the methods below, which is
        /// alphabetical by event name.
        /// </summary>
        public MdcCheckBoxEvents_BeforeDragOverEventHandler m_BeforeDragOverDelegate;
        public MdcCheckBoxEvents_BeforeDropOrPasteEventHandler m_BeforeDropOrPasteDelegate;
        public MdcCheckBoxEvents_ChangeEventHandler m_ChangeDelegate;
        public MdcCheckBoxEvents_ClickEventHandler m_ClickDelegate;
        public MdcCheckBoxEvents_DblClickEventHandler m_DblClickDelegate;
        public MdcCheckBoxEvents_ErrorEventHandler m_ErrorDelegate;
        public MdcCheckBoxEvents_KeyDownEventHandler m_KeyDownDelegate;
        public MdcCheckBoxEvents_KeyPressEventHandler m_KeyPressDelegate;
        public MdcCheckBoxEvents_KeyUpEventHandler m_KeyUpDelegate;
        public MdcCheckBoxEvents_MouseDownEventHandler m_MouseDownDelegate;
        public MdcCheckBoxEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public MdcCheckBoxEvents_MouseUpEventHandler m_MouseUpDelegate;
        /// <summary>
        /// The signature matches the label helper's BeforeDragOver, and arguments are forwarded in
        /// the same order.
        /// </summary>
        public void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift)
        {
            if (m_BeforeDragOverDelegate != null)
                m_BeforeDragOverDelegate(Cancel, Data, X, Y, DragState, Effect, Shift);
        }
        public void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift)
        {
            if (m_BeforeDropOrPasteDelegate != null)
                m_BeforeDropOrPasteDelegate(Cancel, Action, Data, X, Y, Effect, Shift);
        }
        /// <summary>
        /// The check box helper has a Change event, which the label helper does not. It takes no
        /// arguments.
        /// </summary>
        public void Change()
        {
            if (m_ChangeDelegate != null)
                m_ChangeDelegate();
        }
        public void Click()
        {
            if (m_ClickDelegate != null)
                m_ClickDelegate();
        }
        public void DblClick(ReturnBoolean Cancel)
        {
            if (m_DblClickDelegate != null)
                m_DblClickDelegate(Cancel);
        }
        public void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay)
        {
            if (m_ErrorDelegate != null)
                m_ErrorDelegate(Number, Description, SCode, Source, HelpFile, HelpContext, CancelDisplay);
        }
        /// <summary>
        /// KeyCode and Shift are passed as given. The helper does not look at either one.
        /// </summary>
        public void KeyDown(ReturnInteger KeyCode, short Shift)
        {
            if (m_KeyDownDelegate != null)
                m_KeyDownDelegate(KeyCode, Shift);
        }
        public void KeyPress(ReturnInteger KeyAscii)
        {
            if (m_KeyPressDelegate != null)
                m_KeyPressDelegate(KeyAscii);
        }
        public void KeyUp(ReturnInteger KeyCode, short Shift)
        {
            if (m_KeyUpDelegate != null)
                m_KeyUpDelegate(KeyCode, Shift);
        }
        /// <summary>
        /// These mouse events have no Index and match the label helper's mouse events argument for
        /// argument.
        /// </summary>
        public void MouseDown(short Button, short Shift, float X, float Y)
        {
            if (m_MouseDownDelegate != null)
                m_MouseDownDelegate(Button, Shift, X, Y);
        }
        public void MouseMove(short Button, short Shift, float X, float Y)
        {
            if (m_MouseMoveDelegate != null)
                m_MouseMoveDelegate(Button, Shift, X, Y);
        }
        public void MouseUp(short Button, short Shift, float X, float Y)
        {
            if (m_MouseUpDelegate != null)
                m_MouseUpDelegate(Button, Shift, X, Y);
        }
        /// <summary>
        /// All twelve handlers are set to null and the cookie to 0, so events are ignored until a
        /// handler is assigned.
        /// </summary>
        internal MdcCheckBoxEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_BeforeDragOverDelegate = null;
            m_BeforeDropOrPasteDelegate = null;
            m_ChangeDelegate = null;
            m_ClickDelegate = null;
            m_DblClickDelegate = null;
            m_ErrorDelegate = null;
            m_KeyDownDelegate = null;
            m_KeyPressDelegate = null;
            m_KeyUpDelegate = null;
            m_MouseDownDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseUpDelegate = null;
        }
    }
}
