/*
 * Receives check box event callbacks through the MdcCheckBoxEvents members and forwards each one
 * to the AxCheckBox given to the constructor. Every method packs its arguments, in the order they
 * arrive, into a matching event object from this namespace. Change and Click use a plain EventArgs
 * instead. The object goes to a RaiseOn method of the parent, with the parent also passed as the
 * sender. The only state is the parent reference, and nothing here depends on the order in which
 * the callbacks come.
 */
namespace AxMSForms
{
    using MSForms;
    using System;

    public class AxCheckBoxEventMulticaster : MdcCheckBoxEvents
    {
        /// <summary>
        /// Set once by the constructor and used as both the target and the sender of every
        /// forwarded event. Nothing checks it for null, so a null parent makes the first event call
        /// throw NullReferenceException.
        /// </summary>
        private AxCheckBox parent;

        public AxCheckBoxEventMulticaster(AxCheckBox parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// The event object takes the arguments in this method's order (cancel, data, x, y,
        /// dragState, effect, shift), not in the order its fields are declared. Because x and y are
        /// both float, swapping them would still compile, so the order must be kept by hand.
        /// </summary>
        public virtual void BeforeDragOver(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift)
        {
            MdcCheckBoxEvents_BeforeDragOverEvent e = new MdcCheckBoxEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
            this.parent.RaiseOnBeforeDragOver(this.parent, e);
        }

        public virtual void BeforeDropOrPaste(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift)
        {
            MdcCheckBoxEvents_BeforeDropOrPasteEvent e = new MdcCheckBoxEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
            this.parent.RaiseOnBeforeDropOrPaste(this.parent, e);
        }

        /// <summary>
        /// Change and Click carry no arguments, so each call sends a new, empty EventArgs.
        /// </summary>
        public virtual void Change()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnChange(this.parent, e);
        }

        public virtual void Click()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnClickEvent(this.parent, e);
        }

        public virtual void DblClick(ReturnBoolean cancel)
        {
            MdcCheckBoxEvents_DblClickEvent e = new MdcCheckBoxEvents_DblClickEvent(cancel);
            this.parent.RaiseOnDblClick(this.parent, e);
        }

        /// <summary>
        /// All seven error values go into the event object unchanged. sCode and helpContext are
        /// both int, and source and helpFile are both string, so a swap in this call would go
        /// unnoticed by the compiler.
        /// </summary>
        public virtual void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay)
        {
            MdcCheckBoxEvents_ErrorEvent e = new MdcCheckBoxEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            this.parent.RaiseOnError(this.parent, e);
        }

        /// <summary>
        /// Shift stays the raw short passed in and is not decoded here.
        /// </summary>
        public virtual void KeyDown(ReturnInteger keyCode, short shift)
        {
            MdcCheckBoxEvents_KeyDownEvent e = new MdcCheckBoxEvents_KeyDownEvent(keyCode, shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
        }

        public virtual void KeyPress(ReturnInteger keyAscii)
        {
            MdcCheckBoxEvents_KeyPressEvent e = new MdcCheckBoxEvents_KeyPressEvent(keyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, e);
        }

        public virtual void KeyUp(ReturnInteger keyCode, short shift)
        {
            MdcCheckBoxEvents_KeyUpEvent e = new MdcCheckBoxEvents_KeyUpEvent(keyCode, shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, e);
        }

        /// <summary>
        /// Button, shift and the float coordinates reach the event object exactly as given, with no
        /// conversion.
        /// </summary>
        public virtual void MouseDown(short button, short shift, float x, float y)
        {
            MdcCheckBoxEvents_MouseDownEvent e = new MdcCheckBoxEvents_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }

        public virtual void MouseMove(short button, short shift, float x, float y)
        {
            MdcCheckBoxEvents_MouseMoveEvent e = new MdcCheckBoxEvents_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
        }

        public virtual void MouseUp(short button, short shift, float x, float y)
        {
            MdcCheckBoxEvents_MouseUpEvent e = new MdcCheckBoxEvents_MouseUpEvent(button, shift, x, y);
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }
    }
}
