/*
 * Wraps the combo box's control callbacks into event objects and hands them to the owning
 * AxComboBox. The control calls a method on AxComboBoxEventMulticaster, which packs the arguments
 * into the matching MdcComboEvents_* class, or a fresh EventArgs for callbacks without arguments.
 * It then calls one Raise method on the parent, passing the parent as the sender. The event
 * classes only carry the values; the only state they share is through the Return* objects they
 * hold by reference.
 */
namespace AxMSForms {
    using System;
    
    
    /// <summary>
    /// Carries the arguments of a MouseUp callback unchanged; MouseMove and MouseDown below have
    /// the same four public fields and are filled the same way.
    /// </summary>
    public class MdcComboEvents_MouseUpEvent {
        
        public short button;
        
        public short shift;
        
        public float x;
        
        public float y;

        /// <summary>
        /// Copies each argument into the public field of the same name, with no checks or
        /// conversion, so handlers see exactly what the control sent.
        /// </summary>
        public MdcComboEvents_MouseUpEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class MdcComboEvents_MouseMoveEvent {
        
        public short button;
        
        public short shift;
        
        public float x;
        
        public float y;

        public MdcComboEvents_MouseMoveEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class MdcComboEvents_MouseDownEvent {
        
        public short button;
        
        public short shift;
        
        public float x;
        
        public float y;

        public MdcComboEvents_MouseDownEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Holds the KeyUp key code as the ReturnInteger object the control passed, not as a plain
    /// number.
    /// </summary>
    public class MdcComboEvents_KeyUpEvent {
        
        /// <summary>
        /// This is the same object the control handed in, so a handler and the control both reach
        /// it through this field.
        /// </summary>
        public MSForms.ReturnInteger keyCode;
        
        public short shift;

        public MdcComboEvents_KeyUpEvent(MSForms.ReturnInteger keyCode, short shift) {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Carries only the KeyPress character object; unlike KeyUp and KeyDown it has no shift value.
    /// </summary>
    public class MdcComboEvents_KeyPressEvent {
        
        public MSForms.ReturnInteger keyAscii;

        public MdcComboEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii) {
            this.keyAscii = keyAscii;
        }
    }

    public class MdcComboEvents_KeyDownEvent {
        
        public MSForms.ReturnInteger keyCode;
        
        public short shift;

        public MdcComboEvents_KeyDownEvent(MSForms.ReturnInteger keyCode, short shift) {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Holds the seven Error callback arguments in the order the constructor takes them.
    /// </summary>
    public class MdcComboEvents_ErrorEvent {
        
        public short number;
        
        /// <summary>
        /// description and cancelDisplay are kept as the control's Return* objects, while number,
        /// sCode, source, helpFile and helpContext are plain copied values.
        /// </summary>
        public MSForms.ReturnString description;
        
        public int sCode;
        
        public string source;
        
        public string helpFile;
        
        public int helpContext;
        
        public MSForms.ReturnBoolean cancelDisplay;

        public MdcComboEvents_ErrorEvent(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay) {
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
    /// Carries only the cancel object from a DblClick callback; there are no mouse coordinates.
    /// </summary>
    public class MdcComboEvents_DblClickEvent {
        
        public MSForms.ReturnBoolean cancel;

        public MdcComboEvents_DblClickEvent(MSForms.ReturnBoolean cancel) {
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Same fields as MdcComboEvents_BeforeDragOverEvent except that it has an fmAction instead of
    /// an fmDragState, and the constructor takes them in a different order.
    /// </summary>
    public class MdcComboEvents_BeforeDropOrPasteEvent {
        
        public MSForms.ReturnBoolean cancel;
        
        public MSForms.fmAction action;
        
        public MSForms.DataObject data;
        
        public float x;
        
        public float y;
        
        /// <summary>
        /// effect, like cancel, is stored as the reference the control supplied.
        /// </summary>
        public MSForms.ReturnEffect effect;
        
        public short shift;

        public MdcComboEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift) {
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
    /// The constructor order is cancel, data, x, y, dragState, effect, shift, which differs from
    /// the paste event's order.
    /// </summary>
    public class MdcComboEvents_BeforeDragOverEvent {
        
        public MSForms.ReturnBoolean cancel;
        
        public MSForms.DataObject data;
        
        public float x;
        
        public float y;
        
        /// <summary>
        /// Stores the fmDragState value given by the control.
        /// </summary>
        public MSForms.fmDragState dragState;
        
        public MSForms.ReturnEffect effect;
        
        public short shift;

        public MdcComboEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift) {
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
    /// Implements MSForms.MdcComboEvents so the control can call it. Each callback makes exactly
    /// one new event object and one Raise call on the parent.
    /// </summary>
    public class AxComboBoxEventMulticaster : MSForms.MdcComboEvents {
        
        /// <summary>
        /// The only state in the class: it is set once in the constructor and used by every
        /// callback.
        /// </summary>
        private AxComboBox parent;
        
        /// <summary>
        /// parent is not checked here; a null parent would make the first callback throw
        /// NullReferenceException.
        /// </summary>
        public AxComboBoxEventMulticaster(AxComboBox parent) {
            this.parent = parent;
        }

        public virtual void MouseUp(short button, short shift, float x, float y) {
            MdcComboEvents_MouseUpEvent e = new MdcComboEvents_MouseUpEvent(button, shift, x, y);
            // The parent is passed both as the target and as the sender argument, so handlers see
            // the AxComboBox as the source.
            parent.RaiseOnMouseUpEvent(parent, e);
        }

        public virtual void MouseMove(short button, short shift, float x, float y) {
            MdcComboEvents_MouseMoveEvent e = new MdcComboEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public virtual void MouseDown(short button, short shift, float x, float y) {
            MdcComboEvents_MouseDownEvent e = new MdcComboEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }

        public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift) {
            MdcComboEvents_KeyUpEvent e = new MdcComboEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
        }

        public virtual void KeyPress(MSForms.ReturnInteger keyAscii) {
            MdcComboEvents_KeyPressEvent e = new MdcComboEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
        }

        public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift) {
            MdcComboEvents_KeyDownEvent e = new MdcComboEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
        }

        /// <summary>
        /// Error is forwarded to RaiseOnError, whose name has no Event suffix, unlike
        /// RaiseOnMouseUpEvent and the key methods.
        /// </summary>
        public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay) {
            MdcComboEvents_ErrorEvent e = new MdcComboEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            parent.RaiseOnError(parent, e);
        }

        public virtual void DropButtonClick() {
            // DropButtonClick, Click and Change have no arguments, so each one creates a new
            // EventArgs instance instead of a dedicated class.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnDropButtonClick(parent, e);
        }

        public virtual void DblClick(MSForms.ReturnBoolean cancel) {
            MdcComboEvents_DblClickEvent e = new MdcComboEvents_DblClickEvent(cancel);
            parent.RaiseOnDblClick(parent, e);
        }

        public virtual void Click() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }

        /// <summary>
        /// Forwards to RaiseOnChange; the parent decides what handlers run.
        /// </summary>
        public virtual void Change() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnChange(parent, e);
        }

        /// <summary>
        /// All seven arguments are passed to the event object in the same order the control
        /// supplied them.
        /// </summary>
        public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift) {
            MdcComboEvents_BeforeDropOrPasteEvent e = new MdcComboEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
            parent.RaiseOnBeforeDropOrPaste(parent, e);
        }

        /// <summary>
        /// Same pattern as BeforeDropOrPaste: wrap the arguments, then call RaiseOnBeforeDragOver
        /// with the parent as sender.
        /// </summary>
        public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift) {
            MdcComboEvents_BeforeDragOverEvent e = new MdcComboEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
            parent.RaiseOnBeforeDragOver(parent, e);
        }
    }
}
