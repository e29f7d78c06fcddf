namespace AxMSForms
{
    using System;

    /// <summary>
    /// Event objects that AxToggleButtonEventMulticaster builds for AxToggleButton. Button, shift
    /// and position are copied as the control reported them; changing them in a handler does not
    /// reach the control.
    /// </summary>
    public class MdcToggleButtonEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public MdcToggleButtonEvents_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class MdcToggleButtonEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public MdcToggleButtonEvents_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class MdcToggleButtonEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public MdcToggleButtonEvents_MouseDownEvent(short button, short shift, float x, float y)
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
    public class MdcToggleButtonEvents_KeyUpEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public MdcToggleButtonEvents_KeyUpEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// keyAscii is the control's ReturnInteger holder, shared with the handler rather than copied.
    /// </summary>
    public class MdcToggleButtonEvents_KeyPressEvent
    {
        public MSForms.ReturnInteger keyAscii;

        public MdcToggleButtonEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class MdcToggleButtonEvents_KeyDownEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public MdcToggleButtonEvents_KeyDownEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// description and cancelDisplay are the control's Return holders, so a handler can rewrite the
    /// message or hold back the control's own display; the other fields are plain copies.
    /// </summary>
    public class MdcToggleButtonEvents_ErrorEvent
    {
        public short number;
        public MSForms.ReturnString description;
        public int sCode;
        public string source;
        public string helpFile;
        public int helpContext;
        public MSForms.ReturnBoolean cancelDisplay;

        public MdcToggleButtonEvents_ErrorEvent(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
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
    public class MdcToggleButtonEvents_DblClickEvent
    {
        public MSForms.ReturnBoolean cancel;

        public MdcToggleButtonEvents_DblClickEvent(MSForms.ReturnBoolean cancel)
        {
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// cancel and effect are holders shared with the control, so a handler can refuse the drop or
    /// paste or choose its effect; action, x, y and shift are copied values.
    /// </summary>
    public class MdcToggleButtonEvents_BeforeDropOrPasteEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.fmAction action;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.ReturnEffect effect;
        public short shift;

        public MdcToggleButtonEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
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
    public class MdcToggleButtonEvents_BeforeDragOverEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.fmDragState dragState;
        public MSForms.ReturnEffect effect;
        public short shift;

        public MdcToggleButtonEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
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
    /// Receives the toggle button's COM events (MSForms.MdcToggleButtonEvents) and raises each one on the owning
    /// AxToggleButton, with that control as sender. Every method dereferences parent without a check, so
    /// the multicaster must not be built with null.
    /// </summary>
    public class AxToggleButtonEventMulticaster : MSForms.MdcToggleButtonEvents
    {
        private AxToggleButton parent;

        public AxToggleButtonEventMulticaster(AxToggleButton parent)
        {
            this.parent = parent;
        }

        public virtual void MouseUp(short button, short shift, float x, float y)
        {
            MdcToggleButtonEvents_MouseUpEvent e = new MdcToggleButtonEvents_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }

        public virtual void MouseMove(short button, short shift, float x, float y)
        {
            MdcToggleButtonEvents_MouseMoveEvent e = new MdcToggleButtonEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public virtual void MouseDown(short button, short shift, float x, float y)
        {
            MdcToggleButtonEvents_MouseDownEvent e = new MdcToggleButtonEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }

        /// <summary>
        /// The key handlers pass the control's ReturnInteger on as is, so nothing is copied back.
        /// </summary>
        public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift)
        {
            MdcToggleButtonEvents_KeyUpEvent e = new MdcToggleButtonEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
        }

        public virtual void KeyPress(MSForms.ReturnInteger keyAscii)
        {
            MdcToggleButtonEvents_KeyPressEvent e = new MdcToggleButtonEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
        }

        public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift)
        {
            MdcToggleButtonEvents_KeyDownEvent e = new MdcToggleButtonEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
        }

        public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
        {
            MdcToggleButtonEvents_ErrorEvent e = new MdcToggleButtonEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            parent.RaiseOnError(parent, e);
        }

        public virtual void DblClick(MSForms.ReturnBoolean cancel)
        {
            MdcToggleButtonEvents_DblClickEvent e = new MdcToggleButtonEvents_DblClickEvent(cancel);
            parent.RaiseOnDblClick(parent, e);
        }

        /// <summary>
        /// Click and Change carry no data from the control, so each call sends a new, empty
        /// EventArgs.
        /// </summary>
        public virtual void Click()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }

        public virtual void Change()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnChange(parent, e);
        }

        public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
        {
            MdcToggleButtonEvents_BeforeDropOrPasteEvent e = new MdcToggleButtonEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
            parent.RaiseOnBeforeDropOrPaste(parent, e);
        }

        public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
        {
            MdcToggleButtonEvents_BeforeDragOverEvent e = new MdcToggleButtonEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
            parent.RaiseOnBeforeDragOver(parent, e);
        }
    }
}
