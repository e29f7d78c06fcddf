/*
 * Receives form events from COM and passes each one to at most one managed delegate. Each event
 * method checks the delegate field of the same name and calls it with the same arguments, or does
 * nothing when that field is null. The constructor clears the cookie and every delegate field, so
 * a new instance ignores all events until a caller assigns a delegate. The fields are public so
 * that outside code can set the one delegate it needs and record a cookie.
 */
namespace MSForms {
    using System;
    using System.Runtime.InteropServices;
    using Microsoft.Win32;

    #pragma warning disable 1591

        /// <summary>
        /// With ClassInterfaceType.None no class interface is generated, so COM callers reach this
        /// object only through the FormEvents interface it implements.
        /// </summary>
        [ClassInterface(ClassInterfaceType.None)]
        internal sealed class FormEvents_SinkHelper : FormEvents  {
           /// <summary>
           /// Starts at 0 and nothing in this class reads it, so its value matters only to code
           /// that stores it and reads it back later.
           /// </summary>
           public int m_dwCookie;

           /// <summary>
           /// Each delegate field matches the event method with the same name; a null field turns
           /// that event into a no-op.
           /// </summary>
           public FormEvents_ZoomEventHandler m_ZoomDelegate;

           public FormEvents_ScrollEventHandler m_ScrollDelegate;

           public FormEvents_RemoveControlEventHandler m_RemoveControlDelegate;

           public FormEvents_MouseUpEventHandler m_MouseUpDelegate;

           public FormEvents_MouseMoveEventHandler m_MouseMoveDelegate;

           public FormEvents_MouseDownEventHandler m_MouseDownDelegate;

           public FormEvents_LayoutEventHandler m_LayoutDelegate;

           public FormEvents_KeyUpEventHandler m_KeyUpDelegate;

           public FormEvents_KeyPressEventHandler m_KeyPressDelegate;

           public FormEvents_KeyDownEventHandler m_KeyDownDelegate;

           public FormEvents_ErrorEventHandler m_ErrorDelegate;

           public FormEvents_DblClickEventHandler m_DblClickDelegate;

           public FormEvents_ClickEventHandler m_ClickDelegate;

           public FormEvents_BeforeDropOrPasteEventHandler m_BeforeDropOrPasteDelegate;

           public FormEvents_BeforeDragOverEventHandler m_BeforeDragOverDelegate;

           public FormEvents_AddControlEventHandler m_AddControlDelegate;


           /// <summary>
           /// Percent is passed by ref, so a value the handler writes into it is what the event
           /// source sees once the call returns.
           /// </summary>
           public void Zoom(ref short  Percent) {
              if (m_ZoomDelegate != null)  {
                 m_ZoomDelegate(ref Percent);
                 return;
              }
           }

           /// <summary>
           /// All six arguments are forwarded in the same order with no conversion; the sink adds
           /// no logic of its own.
           /// </summary>
           public void Scroll(fmScrollAction  ActionX, fmScrollAction  ActionY, float  RequestX, float  RequestY, ReturnSingle  ActualX, ReturnSingle  ActualY) {
              if (m_ScrollDelegate != null)  {
                 m_ScrollDelegate(ActionX, ActionY, RequestX, RequestY, ActualX, ActualY);
                 return;
              }
           }

           public void RemoveControl(Control  Control) {
              if (m_RemoveControlDelegate != null)  {
                 m_RemoveControlDelegate(Control);
                 return;
              }
           }

           public void MouseUp(short  Button, short  Shift, float  X, float  Y) {
              if (m_MouseUpDelegate != null)  {
                 m_MouseUpDelegate(Button, Shift, X, Y);
                 return;
              }
           }

           public void MouseMove(short  Button, short  Shift, float  X, float  Y) {
              if (m_MouseMoveDelegate != null)  {
                 m_MouseMoveDelegate(Button, Shift, X, Y);
                 return;
              }
           }

           public void MouseDown(short  Button, short  Shift, float  X, float  Y) {
              if (m_MouseDownDelegate != null)  {
                 m_MouseDownDelegate(Button, Shift, X, Y);
                 return;
              }
           }

           /// <summary>
           /// Layout and Click carry no arguments, so the sink only checks for a handler and calls
           /// it.
           /// </summary>
           public void Layout() {
              if (m_LayoutDelegate != null)  {
                 m_LayoutDelegate();
                 return;
              }
           }

           public void KeyUp(ReturnInteger  KeyCode, short  Shift) {
              if (m_KeyUpDelegate != null)  {
                 m_KeyUpDelegate(KeyCode, Shift);
                 return;
              }
           }

           public void KeyPress(ReturnInteger  KeyAscii) {
              if (m_KeyPressDelegate != null)  {
                 m_KeyPressDelegate(KeyAscii);
                 return;
              }
           }

           public void KeyDown(ReturnInteger  KeyCode, short  Shift) {
              if (m_KeyDownDelegate != null)  {
                 m_KeyDownDelegate(KeyCode, Shift);
                 return;
              }
           }

           /// <summary>
           /// The seven error arguments are forwarded in order; with no handler set, the event is
           /// dropped and nothing is reported.
           /// </summary>
           public void Error(short  Code, ReturnString  Description, int  SCode, string  Source, string  HelpFile, int  HelpContext, ReturnBoolean  CancelDisplay) {
              if (m_ErrorDelegate != null)  {
                 m_ErrorDelegate(Code, Description, SCode, Source, HelpFile, HelpContext, CancelDisplay);
                 return;
              }
           }

           public void DblClick(ReturnBoolean  Cancel) {
              if (m_DblClickDelegate != null)  {
                 m_DblClickDelegate(Cancel);
                 return;
              }
           }

           public void Click() {
              if (m_ClickDelegate != null)  {
                 m_ClickDelegate();
                 return;
              }
           }

           /// <summary>
           /// Like every other method here, this one returns normally whether or not a handler is
           /// set, so an unhandled event never raises an error on the COM side.
           /// </summary>
           public void BeforeDropOrPaste(ReturnBoolean  Cancel, Control  ActiveControl, fmAction  Action, DataObject  Data, float  X, float  Y, ReturnEffect  Effect, short  Shift) {
              if (m_BeforeDropOrPasteDelegate != null)  {
                 m_BeforeDropOrPasteDelegate(Cancel, ActiveControl, Action, Data, X, Y, Effect, Shift);
                 return;
              }
           }

           public void BeforeDragOver(ReturnBoolean  Cancel, Control  ActiveControl, DataObject  Data, float  X, float  Y, fmDragState  State, ReturnEffect  Effect, short  Shift) {
              if (m_BeforeDragOverDelegate != null)  {
                 m_BeforeDragOverDelegate(Cancel, ActiveControl, Data, X, Y, State, Effect, Shift);
                 return;
              }
           }

           /// <summary>
           /// The single control argument is forwarded as received, under the parameter name
           /// ActiveControl.
           /// </summary>
           public void AddControl(Control  ActiveControl) {
              if (m_AddControlDelegate != null)  {
                 m_AddControlDelegate(ActiveControl);
                 return;
              }
           }

           /// <summary>
           /// Sets every field explicitly to its default value, which is the same state the runtime
           /// gives a new object, so all events start ignored.
           /// </summary>
           internal FormEvents_SinkHelper() {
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
              m_BeforeDropOrPasteDelegate = null;
              m_BeforeDragOverDelegate = null;
              m_AddControlDelegate = null;
           }
        }

    #pragma warning restore 1591
}
