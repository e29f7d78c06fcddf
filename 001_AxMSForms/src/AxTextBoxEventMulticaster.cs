namespace AxMSForms
{
    using System;

    /// <summary>
    /// Event objects that AxTextBoxEventMulticaster builds for AxTextBox. Button, shift and
    /// position are copied as the control reported them; changing them in a handler does not reach
    /// the control.
    /// </summary>
    public class MdcTextEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public MdcTextEvents_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class MdcTextEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public MdcTextEvents_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class MdcTextEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public MdcTextEvents_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// The key code stays the control's ReturnInteger, so a handler that sets it changes the key
    /// the control acts on.
    /// </summary>
    public class MdcTextEvents_KeyUpEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public MdcTextEvents_KeyUpEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// keyAscii is the control's ReturnInteger holder, shared with the handler rather than copied.
    /// </summary>
    public class MdcTextEvents_KeyPressEvent
    {
        public MSForms.ReturnInteger keyAscii;

        public MdcTextEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class MdcTextEvents_KeyDownEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public MdcTextEvents_KeyDownEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// description and cancelDisplay are the control's Return holders, so a handler can rewrite the
    /// message or hold back the control's own display; the other fields are plain copies.
    /// </summary>
    public class MdcTextEvents_ErrorEvent
    {
        public short number;
        public MSForms.ReturnString description;
        public int sCode;
        public string source;
        public string helpFile;
        public int helpContext;
        public MSForms.ReturnBoolean cancelDisplay;

        public MdcTextEvents_ErrorEvent(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
        {
            this.number = number;
            this.description = description;
            this.sCode = sCode;
            this.source = source;
            this.helpFile = helpFile;
            this.helpContext = helpContext;
            this.cancelDisplay = cancelDisplay;
        }
    }

    /// <summary>
    /// cancel is the control's ReturnBoolean; setting it in a handler cancels the double click.
    /// </summary>
    public class MdcTextEvents_DblClickEvent
    {
        public MSForms.ReturnBoolean cancel;

        public MdcTextEvents_DblClickEvent(MSForms.ReturnBoolean cancel)
        {
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// cancel and effect are holders shared with the control, so a handler can refuse the drop or
    /// paste or choose its effect; action, x, y and shift are copied values.
    /// </summary>
    public class MdcTextEvents_BeforeDropOrPasteEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.fmAction action;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.ReturnEffect effect;
        public short shift;

        public MdcTextEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
        {
            this.cancel = cancel;
            this.action = action;
            this.data = data;
            this.x = x;
            this.y = y;
            this.effect = effect;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Same holder rules as the drop or paste arguments, with the drag state in place of the
    /// action.
    /// </summary>
    public class MdcTextEvents_BeforeDragOverEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.fmDragState dragState;
        public MSForms.ReturnEffect effect;
        public short shift;

        public MdcTextEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
        {
            this.cancel = cancel;
            this.data = data;
            this.x = x;
            this.y = y;
            this.dragState = dragState;
            this.effect = effect;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Receives the text box's COM events (MSForms.MdcTextEvents) and raises each one on the owning
    /// AxTextBox, with that control as sender. Every method dereferences parent without a check, so
    /// the multicaster must not be built with null.
    /// </summary>
    public class AxTextBoxEventMulticaster : MSForms.MdcTextEvents
    {
        private AxTextBox parent;

        public AxTextBoxEventMulticaster(AxTextBox parent)
        {
            this.parent = parent;
        }

        public virtual void MouseUp(short button, short shift, float x, float y)
        {
            MdcTextEvents_MouseUpEvent e = new MdcTextEvents_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }

        public virtual void MouseMove(short button, short shift, float x, float y)
        {
            MdcTextEvents_MouseMoveEvent e = new MdcTextEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public virtual void MouseDown(short button, short shift, float x, float y)
        {
            MdcTextEvents_MouseDownEvent e = new MdcTextEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }

        /// <summary>
        /// The key handlers pass the control's ReturnInteger on as is, so nothing is copied back.
        /// </summary>
        public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift)
        {
            MdcTextEvents_KeyUpEvent e = new MdcTextEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
        }

        public virtual void KeyPress(MSForms.ReturnInteger keyAscii)
        {
            MdcTextEvents_KeyPressEvent e = new MdcTextEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
        }

        public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift)
        {
            MdcTextEvents_KeyDownEvent e = new MdcTextEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
        }

        public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
        {
            MdcTextEvents_ErrorEvent e = new MdcTextEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            parent.RaiseOnError(parent, e);
        }

        /// <summary>
        /// DropButtonClick and Change carry no data from the control, so each call sends a new,
        /// empty EventArgs.
        /// </summary>
        public virtual void DropButtonClick()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnDropButtonClick(parent, e);
        }

        public virtual void DblClick(MSForms.ReturnBoolean cancel)
        {
            MdcTextEvents_DblClickEvent e = new MdcTextEvents_DblClickEvent(cancel);
            parent.RaiseOnDblClick(parent, e);
        }

        public virtual void Change()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnChange(parent, e);
        }

        public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
        {
            MdcTextEvents_BeforeDropOrPasteEvent e = new MdcTextEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
            parent.RaiseOnBeforeDropOrPaste(parent, e);
        }

        public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
        {
            MdcTextEvents_BeforeDragOverEvent e = new MdcTextEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
            parent.RaiseOnBeforeDragOver(parent, e);
        }
    }
}
