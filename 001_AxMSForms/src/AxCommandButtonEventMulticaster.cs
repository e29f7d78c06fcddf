/*
 * Turns the command button's event callbacks into raises on the owning AxCommandButton. The
 * multicaster implements MSForms.CommandButtonEvents. Each callback packs its arguments into an
 * event object, or a bare EventArgs for Click, and passes it to the matching Raise method on the
 * parent, with the parent as sender. The event classes here only hold fields: their constructors
 * assign every argument to the public field of the same name, so handlers read the callback's
 * values from those fields. The only state shared across callbacks is the parent reference fixed
 * at construction.
 */
using System;
using Microsoft.Win32;
using System.ComponentModel;
using System.Windows.Forms;

namespace AxMSForms
{
    /// <summary>
    /// Event object for the command button's Error event.
    /// </summary>
    public class CommandButtonEvents_ErrorEvent 
    {
        /// <summary>
        /// The fields follow the Error callback's parameters in order. description and
        /// cancelDisplay hold the MSForms wrapper objects as received, not their inner values.
        /// </summary>
        public short number;
        public MSForms.ReturnString description;
        public int sCode;
        public string source;
        public string helpFile;
        public int helpContext;
        public MSForms.ReturnBoolean cancelDisplay;
        public CommandButtonEvents_ErrorEvent(short number,MSForms.ReturnString description,int sCode,string source,string helpFile,int helpContext,MSForms.ReturnBoolean cancelDisplay)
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
    /// Event object for the command button's DblClick event.
    /// </summary>
    public class CommandButtonEvents_DblClickEvent 
    {
        /// <summary>
        /// This holds the ReturnBoolean received from the DblClick callback, not an unwrapped bool.
        /// </summary>
        public MSForms.ReturnBoolean cancel;
        public CommandButtonEvents_DblClickEvent(MSForms.ReturnBoolean cancel)
        {
            this.cancel = cancel;
        }
    }
    /// <summary>
    /// Event object for the command button's BeforeDropOrPaste event.
    /// </summary>
    public class CommandButtonEvents_BeforeDropOrPasteEvent 
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.fmAction action;
        public MSForms.DataObject data;
        /// <summary>
        /// x and y are stored exactly as the callback passed them, with no unit conversion, and
        /// shift is the raw short modifier value.
        /// </summary>
        public float x;
        public float y;
        public MSForms.ReturnEffect effect;
        public short shift;
        public CommandButtonEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel,MSForms.fmAction action,MSForms.DataObject data,float x,float y,MSForms.ReturnEffect effect,short shift)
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
    /// Event object for the command button's BeforeDragOver event.
    /// </summary>
    public class CommandButtonEvents_BeforeDragOverEvent 
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.DataObject data;
        public float x;
        public float y;
        /// <summary>
        /// dragState is the one field this class has that the BeforeDropOrPaste event lacks, and it
        /// has no action field in its place.
        /// </summary>
        public MSForms.fmDragState dragState;
        public MSForms.ReturnEffect effect;
        public short shift;
        public CommandButtonEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel,MSForms.DataObject data,float x,float y,MSForms.fmDragState dragState,MSForms.ReturnEffect effect,short shift)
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

    public class AxCommandButtonEventMulticaster : MSForms.CommandButtonEvents
    {
        /// <summary>
        /// This is set once by the constructor and is never reassigned or null-checked. Every
        /// callback dereferences it, so constructing with null makes the first event throw a
        /// NullReferenceException.
        /// </summary>
        private AxCommandButton parent;
        
        public AxCommandButtonEventMulticaster(AxCommandButton parent)
        {
            this.parent=parent;
        }
        
        public virtual void MouseUp(short button,short shift,float x,float y)
        {
            // button, shift, x and y go through unchanged and in the callback's order. MouseMove
            // and MouseDown below follow the same pattern.
            CommandButtonEvents_MouseUpEvent e = new CommandButtonEvents_MouseUpEvent(button,shift,x,y); 
            // The parent, not this multicaster, is passed as sender, so subscribers receive the
            // control itself.
            parent.RaiseOnMouseUpEvent( parent, e);
        }

        public virtual void MouseMove(short button,short shift,float x,float y)
        {
            CommandButtonEvents_MouseMoveEvent e = new CommandButtonEvents_MouseMoveEvent(button,shift,x,y); 
            parent.RaiseOnMouseMoveEvent( parent, e);
        }

        public virtual void MouseDown(short button,short shift,float x,float y)
        {
            CommandButtonEvents_MouseDownEvent e = new CommandButtonEvents_MouseDownEvent(button,shift,x,y); 
            parent.RaiseOnMouseDownEvent( parent, e);
        }

        /// <summary>
        /// keyCode arrives as a ReturnInteger wrapper and is stored in the event object as
        /// received.
        /// </summary>
        public virtual void KeyUp(MSForms.ReturnInteger keyCode,short shift)
        {
            CommandButtonEvents_KeyUpEvent e = new CommandButtonEvents_KeyUpEvent(keyCode,shift); 
            parent.RaiseOnKeyUpEvent( parent, e);
        }

        public virtual void KeyPress(MSForms.ReturnInteger keyAscii)
        {
            CommandButtonEvents_KeyPressEvent e = new CommandButtonEvents_KeyPressEvent(keyAscii); 
            parent.RaiseOnKeyPressEvent( parent, e);
        }

        public virtual void KeyDown(MSForms.ReturnInteger keyCode,short shift)
        {
            CommandButtonEvents_KeyDownEvent e = new CommandButtonEvents_KeyDownEvent(keyCode,shift); 
            parent.RaiseOnKeyDownEvent( parent, e);
        }

        public virtual void Error(short number,MSForms.ReturnString description,int sCode,string source,string helpFile,int helpContext,MSForms.ReturnBoolean cancelDisplay)
        {
            CommandButtonEvents_ErrorEvent e = new CommandButtonEvents_ErrorEvent(number,description,sCode,source,helpFile,helpContext,cancelDisplay); 
            // Error forwards through RaiseOnError, and DblClick, BeforeDropOrPaste and
            // BeforeDragOver use the same naming without the Event suffix.
            parent.RaiseOnError( parent, e);
        }

        public virtual void DblClick(MSForms.ReturnBoolean cancel)
        {
            CommandButtonEvents_DblClickEvent e = new CommandButtonEvents_DblClickEvent(cancel); 
            parent.RaiseOnDblClick( parent, e);
        }

        public virtual void Click()
        {
            // Click carries no arguments, so a new empty EventArgs is built for each call instead
            // of a dedicated event class.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnClickEvent( parent, e);
        }

        public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel,MSForms.fmAction action,MSForms.DataObject data,float x,float y,MSForms.ReturnEffect effect,short shift)
        {
            // All seven drop-or-paste arguments reach the constructor in the same order as the
            // callback's parameters.
            CommandButtonEvents_BeforeDropOrPasteEvent e = new CommandButtonEvents_BeforeDropOrPasteEvent(cancel,action,data,x,y,effect,shift); 
            parent.RaiseOnBeforeDropOrPaste( parent, e);
        }

        public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel,MSForms.DataObject data,float x,float y,MSForms.fmDragState dragState,MSForms.ReturnEffect effect,short shift)
        {
            // dragState sits between y and effect here, matching the callback's own parameter
            // order.
            CommandButtonEvents_BeforeDragOverEvent e = new CommandButtonEvents_BeforeDragOverEvent(cancel,data,x,y,dragState,effect,shift); 
            parent.RaiseOnBeforeDragOver( parent, e);
        }
    }
}
