/*
 * Turns the option button's COM-style event callbacks into raise calls on an owning
 * AxOptionButton. AxOptionButtonEventMulticaster implements MSForms.MdcOptionButtonEvents. Each
 * callback packs its arguments into one of the small argument classes declared here, or into a
 * plain EventArgs for Click and Change, and passes it to the matching Raise method on the parent,
 * with the parent as sender. The only shared state is the parent reference, set at construction.
 * Arguments of the MSForms Return types are stored as received rather than read into plain values,
 * so handlers get the same objects the callback got.
 */
using System;


namespace AxMSForms
{
    /// <summary>
    /// Holds the four MouseUp arguments in public fields that the constructor sets. Nothing checks
    /// the button, shift or coordinate values.
    /// </summary>
    public class MdcOptionButtonEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public MdcOptionButtonEvents_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    /// <summary>
    /// Has the same shape as the MouseUp class but is a separate type, so a handler's argument type
    /// tells which mouse callback fired.
    /// </summary>
    public class MdcOptionButtonEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public MdcOptionButtonEvents_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    /// <summary>
    /// MouseDown counterpart of the two mouse argument classes above, with the same four fields.
    /// </summary>
    public class MdcOptionButtonEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public MdcOptionButtonEvents_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    public class MdcOptionButtonEvents_KeyUpEvent
    {
        /// <summary>
        /// Holds the ReturnInteger object passed to the callback, not an int value copied from it.
        /// </summary>
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public MdcOptionButtonEvents_KeyUpEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    public class MdcOptionButtonEvents_KeyPressEvent
    {
        /// <summary>
        /// This is the only argument KeyPress receives, so there is no shift field.
        /// </summary>
        public MSForms.ReturnInteger keyAscii;

        public MdcOptionButtonEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }
    /// <summary>
    /// Same fields as the KeyUp class. It is a separate type so KeyDown handlers are typed apart
    /// from KeyUp handlers.
    /// </summary>
    public class MdcOptionButtonEvents_KeyDownEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public MdcOptionButtonEvents_KeyDownEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    /// <summary>
    /// Bundles all seven Error callback arguments. description and cancelDisplay keep their Return
    /// objects as received, and the rest are plain values.
    /// </summary>
    public class MdcOptionButtonEvents_ErrorEvent
    {
        public short number;
        public MSForms.ReturnString description;
        public int sCode;
        public string source;
        public string helpFile;
        public int helpContext;
        public MSForms.ReturnBoolean cancelDisplay;

        public MdcOptionButtonEvents_ErrorEvent(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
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
    /// Holds the ReturnBoolean object from the DblClick callback as received.
    /// </summary>
    public class MdcOptionButtonEvents_DblClickEvent
    {
        public MSForms.ReturnBoolean cancel;

        public MdcOptionButtonEvents_DblClickEvent(MSForms.ReturnBoolean cancel)
        {
            this.cancel = cancel;
        }
    }
    /// <summary>
    /// Holds the seven BeforeDropOrPaste arguments. cancel and effect stay as the Return objects
    /// received, and the rest are plain values.
    /// </summary>
    public class MdcOptionButtonEvents_BeforeDropOrPasteEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.fmAction action;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.ReturnEffect effect;
        public short shift;

        public MdcOptionButtonEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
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
    /// Same idea as the drop-or-paste class, but it carries a drag state in place of an action.
    /// </summary>
    public class MdcOptionButtonEvents_BeforeDragOverEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.fmDragState dragState;
        public MSForms.ReturnEffect effect;
        public short shift;

        public MdcOptionButtonEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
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

    public class AxOptionButtonEventMulticaster
        : MSForms.MdcOptionButtonEvents
    {
        /// <summary>
        /// Every callback raises its event on this object and also passes it as the sender. It is
        /// not checked for null, so a null parent makes each callback throw NullReferenceException
        /// when it calls a Raise method.
        /// </summary>
        private AxOptionButton parent;

        public AxOptionButtonEventMulticaster(AxOptionButton parent)
        {
            this.parent = parent;
        }

    /// <summary>
    /// The pattern here repeats in each callback below: build an argument object, then call the
    /// parent's matching Raise method once, with no filtering or reordering.
    /// </summary>
    public virtual void MouseUp(short button, short shift, float x, float y)
    {
        MdcOptionButtonEvents_MouseUpEvent _event = new MdcOptionButtonEvents_MouseUpEvent(button, shift, x, y);
        parent.RaiseOnMouseUpEvent(parent, _event);
    }
    public virtual void MouseMove(short button, short shift, float x, float y)
    {
        MdcOptionButtonEvents_MouseMoveEvent _event = new MdcOptionButtonEvents_MouseMoveEvent(button, shift, x, y);
        parent.RaiseOnMouseMoveEvent(parent, _event);
    }
    public virtual void MouseDown(short button, short shift, float x, float y)
    {
        MdcOptionButtonEvents_MouseDownEvent _event = new MdcOptionButtonEvents_MouseDownEvent(button, shift, x, y);
        parent.RaiseOnMouseDownEvent(parent, _event);
    }
    public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift)
    {
        MdcOptionButtonEvents_KeyUpEvent _event = new MdcOptionButtonEvents_KeyUpEvent(keyCode, shift);
        parent.RaiseOnKeyUpEvent(parent, _event);
    }
    public virtual void KeyPress(MSForms.ReturnInteger keyAscii)
    {
        MdcOptionButtonEvents_KeyPressEvent _event = new MdcOptionButtonEvents_KeyPressEvent(keyAscii);
        parent.RaiseOnKeyPressEvent(parent, _event);
    }
    public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift)
    {
        MdcOptionButtonEvents_KeyDownEvent _event = new MdcOptionButtonEvents_KeyDownEvent(keyCode, shift);
        parent.RaiseOnKeyDownEvent(parent, _event);
    }
    /// <summary>
    /// Forwards to RaiseOnError with all seven arguments wrapped in a single object.
    /// </summary>
    public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
    {
        MdcOptionButtonEvents_ErrorEvent _event = new MdcOptionButtonEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
        parent.RaiseOnError(parent, _event);
    }
    public virtual void DblClick(MSForms.ReturnBoolean cancel)
    {
        MdcOptionButtonEvents_DblClickEvent _event = new MdcOptionButtonEvents_DblClickEvent(cancel);
        parent.RaiseOnDblClick(parent, _event);
    }
    /// <summary>
    /// Click carries no arguments, so an empty EventArgs is passed where other callbacks pass their
    /// own argument class.
    /// </summary>
    public virtual void Click()
    {
        EventArgs _event = new EventArgs();
        parent.RaiseOnClickEvent(parent, _event);
    }
    /// <summary>
    /// Like Click, Change has no arguments and forwards an empty EventArgs, to RaiseOnChange.
    /// </summary>
    public virtual void Change()
    {
        EventArgs _event = new EventArgs();
        parent.RaiseOnChange(parent, _event);
    }
    /// <summary>
    /// The Return objects stored in the argument object are the ones this callback received, so
    /// handlers see the same instances.
    /// </summary>
    public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
    {
        MdcOptionButtonEvents_BeforeDropOrPasteEvent _event = new MdcOptionButtonEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
        parent.RaiseOnBeforeDropOrPaste(parent, _event);
    }
    /// <summary>
    /// Wraps the seven BeforeDragOver arguments in one object and raises them through
    /// RaiseOnBeforeDragOver, with the parent as sender.
    /// </summary>
    public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
    {
        MdcOptionButtonEvents_BeforeDragOverEvent _event = new MdcOptionButtonEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
        parent.RaiseOnBeforeDragOver(parent, _event);
    }
    }
}
