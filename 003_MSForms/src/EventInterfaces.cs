/*
 * Declares the managed shapes of the event sets that the form controls raise. Each control gets a
 * dispatch-only interface listing the calls it makes to a listener, and each event gets a delegate
 * whose parameters mirror the matching interface member. For some controls an _Event interface
 * declares events typed by those delegates. A handler is attached through an _Event interface,
 * whose ComEventInterface attribute names both the source interface and the provider class that
 * does the joining. These types hold no state and need no call order, but each interface member,
 * its delegate and its event must keep the same parameter list.
 */
namespace MSForms
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with Guid ties this interface to the COM interface with that ID rather than
    /// defining a new one. InterfaceIsIDispatch means the control reaches these members through
    /// IDispatch, not through a vtable. The delegates and the _Event interface further down must
    /// keep exactly these parameter lists.
    /// </summary>
    [ComImport, Guid("8BD21D42-EC42-11CE-9E0D-00AA006002F3"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface MdcCheckBoxEvents
    {
        /// <summary>
        /// X, Y and Shift are plain value copies, so a handler that assigns to them changes only
        /// its own copy. Cancel and Effect arrive as ReturnBoolean and ReturnEffect objects rather
        /// than bare values.
        /// </summary>
        void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
        void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void Change();
        void Click();
        void DblClick(ReturnBoolean Cancel);
        /// <summary>
        /// The same seven-parameter Error shape recurs in every non-WHTML interface here.
        /// MultiPageEvents adds a leading Index, and FormEvents names the first parameter Code.
        /// </summary>
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        /// <summary>
        /// KeyCode comes as a ReturnInteger object, while Shift is a plain short copy.
        /// </summary>
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyUp(ReturnInteger KeyCode, short Shift);
        /// <summary>
        /// Button and Shift are shorts and X and Y are floats, all passed by value. The three mouse
        /// members share this shape across the control interfaces, but MultiPageEvents and
        /// TabStripEvents add a leading Index.
        /// </summary>
        void MouseDown(short Button, short Shift, float X, float Y);
        void MouseMove(short Button, short Shift, float X, float Y);
        void MouseUp(short Button, short Shift, float X, float Y);
    }

    /// <summary>
    /// Carries no ComImport or Guid, so it has no fixed interface ID in this code. Its members are
    /// those of MdcCheckBoxEvents except Change.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface CommandButtonEvents
    {
        void MouseUp(short Button, short Shift, float X, float Y);
        void MouseMove(short Button, short Shift, float X, float Y);
        void MouseDown(short Button, short Shift, float X, float Y);
        void KeyUp(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DblClick(ReturnBoolean Cancel);
        void Click();
        void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
    }

    /// <summary>
    /// Alongside the per-control events, this container set adds Zoom, Scroll, Layout, AddControl
    /// and RemoveControl. Its two drag and drop members take an extra Control argument right after
    /// Cancel. It matches FormEvents member for member; only some parameter names differ.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface OptionFrameEvents
    {
        /// <summary>
        /// Percent is passed by ref, so a handler's assignment to it is written back to the
        /// caller's variable. Only the Zoom members here use ref.
        /// </summary>
        void Zoom(ref short Percent);
        /// <summary>
        /// RequestDx and RequestDy are by-value floats that a handler can only read, while ActualDx
        /// and ActualDy arrive as ReturnSingle objects. ActionX and ActionY give one fmScrollAction
        /// per axis.
        /// </summary>
        void Scroll(fmScrollAction ActionX, fmScrollAction ActionY, float RequestDx, float RequestDy, ReturnSingle ActualDx, ReturnSingle ActualDy);
        void RemoveControl(Control Control);
        void MouseUp(short Button, short Shift, float X, float Y);
        void MouseMove(short Button, short Shift, float X, float Y);
        void MouseDown(short Button, short Shift, float X, float Y);
        void Layout();
        void KeyUp(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DblClick(ReturnBoolean Cancel);
        void Click();
        /// <summary>
        /// Control sits between Cancel and Action here, so a handler written for the single-control
        /// BeforeDropOrPaste shape does not fit this member.
        /// </summary>
        void BeforeDropOrPaste(ReturnBoolean Cancel, Control Control, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(ReturnBoolean Cancel, Control Control, DataObject Data, float X, float Y, fmDragState State, ReturnEffect Effect, short Shift);
        void AddControl(Control Control);
    }

    /// <summary>
    /// Fixed interface ID, with an _Event interface further down. The set has no key or Change
    /// members, only mouse, click, error and drag and drop calls.
    /// </summary>
    [ComImport, Guid("978C9E22-D4B0-11CE-BF2D-00AA003F40D0"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface LabelControlEvents
    {
        void MouseUp(short Button, short Shift, float X, float Y);
        void MouseMove(short Button, short Shift, float X, float Y);
        void MouseDown(short Button, short Shift, float X, float Y);
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DblClick(ReturnBoolean Cancel);
        void Click();
        void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
    }

    /// <summary>
    /// Same member set as MdcCheckBoxEvents, listed in exactly the reverse order.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface MdcOptionButtonEvents
    {
        void MouseUp(short Button, short Shift, float X, float Y);
        void MouseMove(short Button, short Shift, float X, float Y);
        void MouseDown(short Button, short Shift, float X, float Y);
        void KeyUp(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DblClick(ReturnBoolean Cancel);
        void Click();
        void Change();
        void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
    }

    /// <summary>
    /// The MdcCheckBoxEvents member set plus DropButtonClick, which takes no arguments.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface MdcComboEvents
    {
        void MouseUp(short Button, short Shift, float X, float Y);
        void MouseMove(short Button, short Shift, float X, float Y);
        void MouseDown(short Button, short Shift, float X, float Y);
        void KeyUp(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DropButtonClick();
        void DblClick(ReturnBoolean Cancel);
        void Click();
        void Change();
        void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
    }

    /// <summary>
    /// Same member set as MdcOptionButtonEvents, with no additions.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface MdcListEvents
    {
        void MouseUp(short Button, short Shift, float X, float Y);
        void MouseMove(short Button, short Shift, float X, float Y);
        void MouseDown(short Button, short Shift, float X, float Y);
        void KeyUp(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DblClick(ReturnBoolean Cancel);
        void Click();
        void Change();
        void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
    }

    /// <summary>
    /// Most members take a leading int Index, but KeyUp, KeyPress, KeyDown and Change do not, so
    /// handlers for those get no Index from their arguments. In BeforeDropOrPaste and
    /// BeforeDragOver, Index comes before Cancel and a Control follows Cancel.
    /// </summary>
    [ComImport, Guid("7B020EC8-AF6C-11CE-9F46-00AA00574A4F"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface MultiPageEvents
    {
        /// <summary>
        /// Index is a value copy; only Percent carries a handler's assignment back.
        /// </summary>
        void Zoom(int Index, ref short Percent);
        void Scroll(int Index, fmScrollAction ActionX, fmScrollAction ActionY, float RequestDx, float RequestDy, ReturnSingle ActualDx, ReturnSingle ActualDy);
        void RemoveControl(int Index, Control Control);
        void MouseUp(int Index, short Button, short Shift, float X, float Y);
        void MouseMove(int Index, short Button, short Shift, float X, float Y);
        void MouseDown(int Index, short Button, short Shift, float X, float Y);
        void Layout(int Index);
        void KeyUp(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void Error(int Index, short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DblClick(int Index, ReturnBoolean Cancel);
        void Click(int Index);
        /// <summary>
        /// Change takes no arguments at all, not even an Index.
        /// </summary>
        void Change();
        void BeforeDropOrPaste(int Index, ReturnBoolean Cancel, Control Control, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(int Index, ReturnBoolean Cancel, Control Control, DataObject Data, float X, float Y, fmDragState State, ReturnEffect Effect, short Shift);
        void AddControl(int Index, Control Control);
    }

    /// <summary>
    /// Index leads the mouse, Click, DblClick and drag and drop members. Unlike MultiPageEvents,
    /// Error has no Index, and neither do the key members or Change. There is no Control parameter
    /// and no container event.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface TabStripEvents
    {
        void MouseUp(int Index, short Button, short Shift, float X, float Y);
        void MouseMove(int Index, short Button, short Shift, float X, float Y);
        void MouseDown(int Index, short Button, short Shift, float X, float Y);
        void KeyUp(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DblClick(int Index, ReturnBoolean Cancel);
        void Click(int Index);
        void Change();
        void BeforeDropOrPaste(int Index, ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(int Index, ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
    }

    /// <summary>
    /// Has no Click, DblClick or mouse members. SpinDown, SpinUp and Change are its argument-free
    /// members.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface SpinbuttonEvents
    {
        void SpinDown();
        void SpinUp();
        void KeyUp(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void Change();
        void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
    }

    /// <summary>
    /// Same member set as LabelControlEvents, but without ComImport or Guid.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ImageEvents
    {
        void MouseUp(short Button, short Shift, float X, float Y);
        void MouseMove(short Button, short Shift, float X, float Y);
        void MouseDown(short Button, short Shift, float X, float Y);
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DblClick(ReturnBoolean Cancel);
        void Click();
        void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
    }

    /// <summary>
    /// Unlike OptionFrameEvents, Scroll names its offsets RequestX and ActualX, Error names its
    /// first parameter Code, and the control arguments are called ActiveControl.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface FormEvents
    {
        void Zoom(ref short Percent);
        void Scroll(fmScrollAction ActionX, fmScrollAction ActionY, float RequestX, float RequestY, ReturnSingle ActualX, ReturnSingle ActualY);
        void RemoveControl(Control Control);
        void MouseUp(short Button, short Shift, float X, float Y);
        void MouseMove(short Button, short Shift, float X, float Y);
        void MouseDown(short Button, short Shift, float X, float Y);
        void Layout();
        void KeyUp(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void Error(short Code, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DblClick(ReturnBoolean Cancel);
        void Click();
        void BeforeDropOrPaste(ReturnBoolean Cancel, Control ActiveControl, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(ReturnBoolean Cancel, Control ActiveControl, DataObject Data, float X, float Y, fmDragState State, ReturnEffect Effect, short Shift);
        void AddControl(Control ActiveControl);
    }

    /// <summary>
    /// Each WHTML interface holds only an argument-free Click. Of them, only 1, 2, 3 and 6 carry
    /// ComImport and a fixed interface ID.
    /// </summary>
    [ComImport, Guid("47FF8FE0-6198-11CF-8CE8-00AA006CB389"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface WHTMLControlEvents1
    {
        void Click();
    }

    [ComImport, Guid("47FF8FE1-6198-11CF-8CE8-00AA006CB389"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface WHTMLControlEvents2
    {
        void Click();
    }

    [ComImport, Guid("47FF8FE2-6198-11CF-8CE8-00AA006CB389"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface WHTMLControlEvents3
    {
        void Click();
    }

    [ComImport, Guid("47FF8FE5-6198-11CF-8CE8-00AA006CB389"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface WHTMLControlEvents6
    {
        void Click();
    }

    /// <summary>
    /// The same single Click as the other WHTML interfaces, but with no ComImport or Guid.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface WHTMLControlEvents7
    {
        void Click();
    }

    /// <summary>
    /// Has DropButtonClick and Change but no Click member.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface MdcTextEvents
    {
        void MouseUp(short Button, short Shift, float X, float Y);
        void MouseMove(short Button, short Shift, float X, float Y);
        void MouseDown(short Button, short Shift, float X, float Y);
        void KeyUp(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DropButtonClick();
        void DblClick(ReturnBoolean Cancel);
        void Change();
        void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
    }

    /// <summary>
    /// Same member set as MdcOptionButtonEvents.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface MdcToggleButtonEvents
    {
        void MouseUp(short Button, short Shift, float X, float Y);
        void MouseMove(short Button, short Shift, float X, float Y);
        void MouseDown(short Button, short Shift, float X, float Y);
        void KeyUp(ReturnInteger KeyCode, short Shift);
        void KeyPress(ReturnInteger KeyAscii);
        void KeyDown(ReturnInteger KeyCode, short Shift);
        void Error(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
        void DblClick(ReturnBoolean Cancel);
        void Click();
        void Change();
        void BeforeDropOrPaste(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
        void BeforeDragOver(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
    }

    /// <summary>
    /// One delegate per LabelControlEvents member, each with an identical parameter list.
    /// LabelControlEvents_Event types its events with these delegates, so a change to an interface
    /// member has to be repeated here.
    /// </summary>
    public delegate void LabelControlEvents_MouseUpEventHandler(short Button, short Shift, float X, float Y);
    public delegate void LabelControlEvents_MouseMoveEventHandler(short Button, short Shift, float X, float Y);
    public delegate void LabelControlEvents_MouseDownEventHandler(short Button, short Shift, float X, float Y);
    public delegate void LabelControlEvents_ErrorEventHandler(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
    public delegate void LabelControlEvents_DblClickEventHandler(ReturnBoolean Cancel);
    public delegate void LabelControlEvents_ClickEventHandler();
    public delegate void LabelControlEvents_BeforeDropOrPasteEventHandler(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
    public delegate void LabelControlEvents_BeforeDragOverEventHandler(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);

    /// <summary>
    /// Each of these argument-free delegates matches the Click of its WHTML interface.
    /// </summary>
    public delegate void WHTMLControlEvents2_ClickEventHandler();

    public delegate void WHTMLControlEvents3_ClickEventHandler();

    public delegate void WHTMLControlEvents1_ClickEventHandler();

    public delegate void WHTMLControlEvents6_ClickEventHandler();

    /// <summary>
    /// The ref on Percent has to appear in the delegate too, so that the delegate's signature
    /// matches the interface member and a handler's new value reaches the caller.
    /// </summary>
    public delegate void MultiPageEvents_ZoomEventHandler(int Index, ref short Percent);
    public delegate void MultiPageEvents_ScrollEventHandler(int Index, fmScrollAction ActionX, fmScrollAction ActionY, float RequestDx, float RequestDy, ReturnSingle ActualDx, ReturnSingle ActualDy);
    public delegate void MultiPageEvents_RemoveControlEventHandler(int Index, Control Control);
    public delegate void MultiPageEvents_MouseUpEventHandler(int Index, short Button, short Shift, float X, float Y);
    public delegate void MultiPageEvents_MouseMoveEventHandler(int Index, short Button, short Shift, float X, float Y);
    public delegate void MultiPageEvents_MouseDownEventHandler(int Index, short Button, short Shift, float X, float Y);
    public delegate void MultiPageEvents_LayoutEventHandler(int Index);
    /// <summary>
    /// Like the interface members, the key and Change delegates for MultiPage carry no Index.
    /// </summary>
    public delegate void MultiPageEvents_KeyUpEventHandler(ReturnInteger KeyCode, short Shift);
    public delegate void MultiPageEvents_KeyPressEventHandler(ReturnInteger KeyAscii);
    public delegate void MultiPageEvents_KeyDownEventHandler(ReturnInteger KeyCode, short Shift);
    public delegate void MultiPageEvents_ErrorEventHandler(int Index, short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
    public delegate void MultiPageEvents_DblClickEventHandler(int Index, ReturnBoolean Cancel);
    public delegate void MultiPageEvents_ClickEventHandler(int Index);
    public delegate void MultiPageEvents_ChangeEventHandler();
    public delegate void MultiPageEvents_BeforeDropOrPasteEventHandler(int Index, ReturnBoolean Cancel, Control Control, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
    public delegate void MultiPageEvents_BeforeDragOverEventHandler(int Index, ReturnBoolean Cancel, Control Control, DataObject Data, float X, float Y, fmDragState State, ReturnEffect Effect, short Shift);
    public delegate void MultiPageEvents_AddControlEventHandler(int Index, Control Control);

    /// <summary>
    /// These follow MdcCheckBoxEvents member for member and use it as their name prefix.
    /// </summary>
    public delegate void MdcCheckBoxEvents_BeforeDragOverEventHandler(ReturnBoolean Cancel, DataObject Data, float X, float Y, fmDragState DragState, ReturnEffect Effect, short Shift);
    public delegate void MdcCheckBoxEvents_BeforeDropOrPasteEventHandler(ReturnBoolean Cancel, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
    public delegate void MdcCheckBoxEvents_ChangeEventHandler();
    public delegate void MdcCheckBoxEvents_ClickEventHandler();
    public delegate void MdcCheckBoxEvents_DblClickEventHandler(ReturnBoolean Cancel);
    public delegate void MdcCheckBoxEvents_ErrorEventHandler(short Number, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
    public delegate void MdcCheckBoxEvents_KeyDownEventHandler(ReturnInteger KeyCode, short Shift);
    public delegate void MdcCheckBoxEvents_KeyPressEventHandler(ReturnInteger KeyAscii);
    public delegate void MdcCheckBoxEvents_KeyUpEventHandler(ReturnInteger KeyCode, short Shift);
    public delegate void MdcCheckBoxEvents_MouseDownEventHandler(short Button, short Shift, float X, float Y);
    public delegate void MdcCheckBoxEvents_MouseMoveEventHandler(short Button, short Shift, float X, float Y);
    public delegate void MdcCheckBoxEvents_MouseUpEventHandler(short Button, short Shift, float X, float Y);

    /// <summary>
    /// Parameter names follow FormEvents, including Code and ActiveControl. Delegate compatibility
    /// depends only on parameter types and ref, not on names.
    /// </summary>
    public delegate void FormEvents_ZoomEventHandler(ref short Percent);
    public delegate void FormEvents_ScrollEventHandler(fmScrollAction ActionX, fmScrollAction ActionY, float RequestX, float RequestY, ReturnSingle ActualX, ReturnSingle ActualY);
    public delegate void FormEvents_RemoveControlEventHandler(Control Control);
    public delegate void FormEvents_MouseUpEventHandler(short Button, short Shift, float X, float Y);
    public delegate void FormEvents_MouseMoveEventHandler(short Button, short Shift, float X, float Y);
    public delegate void FormEvents_MouseDownEventHandler(short Button, short Shift, float X, float Y);
    public delegate void FormEvents_LayoutEventHandler();
    public delegate void FormEvents_KeyUpEventHandler(ReturnInteger KeyCode, short Shift);
    public delegate void FormEvents_KeyPressEventHandler(ReturnInteger KeyAscii);
    public delegate void FormEvents_KeyDownEventHandler(ReturnInteger KeyCode, short Shift);
    public delegate void FormEvents_ErrorEventHandler(short Code, ReturnString Description, int SCode, string Source, string HelpFile, int HelpContext, ReturnBoolean CancelDisplay);
    public delegate void FormEvents_DblClickEventHandler(ReturnBoolean Cancel);
    public delegate void FormEvents_ClickEventHandler();
    public delegate void FormEvents_BeforeDropOrPasteEventHandler(ReturnBoolean Cancel, Control ActiveControl, fmAction Action, DataObject Data, float X, float Y, ReturnEffect Effect, short Shift);
    public delegate void FormEvents_BeforeDragOverEventHandler(ReturnBoolean Cancel, Control ActiveControl, DataObject Data, float X, float Y, fmDragState State, ReturnEffect Effect, short Shift);
    public delegate void FormEvents_AddControlEventHandler(Control ActiveControl);

    public delegate void WHTMLControlEvents7_ClickEventHandler();

    /// <summary>
    /// ComEventInterface names the source interface and the provider class that implements these
    /// events. ComVisible(false) keeps this managed-only interface out of what COM sees. Each event
    /// here is implemented explicitly by the provider, which hands the handler to its add_ or
    /// remove_ method.
    /// </summary>
    [ComEventInterface(typeof(LabelControlEvents), typeof(LabelControlEvents_EventProvider)), ComVisible(false)]
    public interface LabelControlEvents_Event
    {
        event LabelControlEvents_MouseUpEventHandler MouseUp;
        event LabelControlEvents_MouseMoveEventHandler MouseMove;
        event LabelControlEvents_MouseDownEventHandler MouseDown;
        event LabelControlEvents_ErrorEventHandler Error;
        event LabelControlEvents_DblClickEventHandler DblClick;
        event LabelControlEvents_ClickEventHandler Click;
        event LabelControlEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;
        event LabelControlEvents_BeforeDragOverEventHandler BeforeDragOver;
    }

    /// <summary>
    /// A single Click event, wired in the same way to its own provider.
    /// </summary>
    [ComEventInterface(typeof(WHTMLControlEvents2), typeof(WHTMLControlEvents2_EventProvider)), ComVisible(false)]
    public interface WHTMLControlEvents2_Event
    {
        event WHTMLControlEvents2_ClickEventHandler Click;
    }

    [ComEventInterface(typeof(WHTMLControlEvents3), typeof(WHTMLControlEvents3_EventProvider)), ComVisible(false)]
    public interface WHTMLControlEvents3_Event
    {
        event WHTMLControlEvents3_ClickEventHandler Click;
    }

    [ComEventInterface(typeof(WHTMLControlEvents1), typeof(WHTMLControlEvents1_EventProvider)), ComVisible(false)]
    public interface WHTMLControlEvents1_Event
    {
        event WHTMLControlEvents1_ClickEventHandler Click;
    }

    [ComEventInterface(typeof(WHTMLControlEvents6), typeof(WHTMLControlEvents6_EventProvider)), ComVisible(false)]
    public interface WHTMLControlEvents6_Event
    {
        event WHTMLControlEvents6_ClickEventHandler Click;
    }

    /// <summary>
    /// Its seventeen events line up one to one with the members of MultiPageEvents.
    /// </summary>
    [ComEventInterface(typeof(MultiPageEvents), typeof(MultiPageEvents_EventProvider)), ComVisible(false)]
    public interface MultiPageEvents_Event
    {
        event MultiPageEvents_ZoomEventHandler Zoom;
        event MultiPageEvents_ScrollEventHandler Scroll;
        event MultiPageEvents_RemoveControlEventHandler RemoveControl;
        event MultiPageEvents_MouseUpEventHandler MouseUp;
        event MultiPageEvents_MouseMoveEventHandler MouseMove;
        event MultiPageEvents_MouseDownEventHandler MouseDown;
        event MultiPageEvents_LayoutEventHandler Layout;
        event MultiPageEvents_KeyUpEventHandler KeyUp;
        event MultiPageEvents_KeyPressEventHandler KeyPress;
        event MultiPageEvents_KeyDownEventHandler KeyDown;
        event MultiPageEvents_ErrorEventHandler Error;
        event MultiPageEvents_DblClickEventHandler DblClick;
        event MultiPageEvents_ClickEventHandler Click;
        event MultiPageEvents_ChangeEventHandler Change;
        event MultiPageEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;
        event MultiPageEvents_BeforeDragOverEventHandler BeforeDragOver;
        event MultiPageEvents_AddControlEventHandler AddControl;
    }

    /// <summary>
    /// Its twelve events match MdcCheckBoxEvents and are declared in the reverse of that
    /// interface's order.
    /// </summary>
    [ComEventInterface(typeof(MdcCheckBoxEvents), typeof(MdcCheckBoxEvents_EventProvider)), ComVisible(false)]
    public interface MdcCheckBoxEvents_Event
    {
        event MdcCheckBoxEvents_MouseUpEventHandler MouseUp;
        event MdcCheckBoxEvents_MouseMoveEventHandler MouseMove;
        event MdcCheckBoxEvents_MouseDownEventHandler MouseDown;
        event MdcCheckBoxEvents_KeyUpEventHandler KeyUp;
        event MdcCheckBoxEvents_KeyPressEventHandler KeyPress;
        event MdcCheckBoxEvents_KeyDownEventHandler KeyDown;
        event MdcCheckBoxEvents_ErrorEventHandler Error;
        event MdcCheckBoxEvents_DblClickEventHandler DblClick;
        event MdcCheckBoxEvents_ClickEventHandler Click;
        event MdcCheckBoxEvents_ChangeEventHandler Change;
        event MdcCheckBoxEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;
        event MdcCheckBoxEvents_BeforeDragOverEventHandler BeforeDragOver;
    }
}
