/*
 * Receives label callbacks through the MSForms.LabelControlEvents interface and forwards each one
 * to the AxLabel given at construction. Each method packs its arguments into a matching event
 * object, or a plain EventArgs for Click, then calls the parent's corresponding Raise method with
 * the parent itself as sender. The parent reference is the only state.
 */
using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms;
using MSForms;

namespace AxMSForms
{
    public class AxLabelEventMulticaster : MSForms.LabelControlEvents
    {
        /// <summary>
        /// Set once by the constructor and read by every callback. Nothing here checks it, so a
        /// null parent causes a NullReferenceException on the first callback rather than at
        /// construction.
        /// </summary>
        AxLabel parent;

        public AxLabelEventMulticaster(AxLabel parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Arguments pass through unchanged, so x and y keep whatever units the caller reports.
        /// MouseMove and MouseDown below follow the same pattern.
        /// </summary>
        public virtual void MouseUp(short button, short shift, float x, float y)
        {
            LabelControlEvents_MouseUpEvent e = new LabelControlEvents_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }

        public virtual void MouseMove(short button, short shift, float x, float y)
        {
            LabelControlEvents_MouseMoveEvent e = new LabelControlEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public virtual void MouseDown(short button, short shift, float x, float y)
        {
            LabelControlEvents_MouseDownEvent e = new LabelControlEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }

        public virtual void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay)
        {
            LabelControlEvents_ErrorEvent e = new LabelControlEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            parent.RaiseOnError(parent, e);
        }

        public virtual void DblClick(ReturnBoolean cancel)
        {
            LabelControlEvents_DblClickEvent e = new LabelControlEvents_DblClickEvent(cancel);
            parent.RaiseOnDblClick(parent, e);
        }

        /// <summary>
        /// Click carries no data, so an empty EventArgs is raised instead of a dedicated event
        /// class.
        /// </summary>
        public virtual void Click()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }

        public virtual void BeforeDropOrPaste(ReturnBoolean cancel, fmAction action, MSForms.DataObject data, float x, float y, ReturnEffect effect, short shift)
        {
            LabelControlEvents_BeforeDropOrPasteEvent e = new LabelControlEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
            parent.RaiseOnBeforeDropOrPaste(parent, e);
        }

        /// <summary>
        /// Arguments go in the order the event constructor declares them. x and y are both floats,
        /// so swapping them would compile but misassign the coordinates.
        /// </summary>
        public virtual void BeforeDragOver(ReturnBoolean cancel, MSForms.DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift)
        {
            LabelControlEvents_BeforeDragOverEvent e = new LabelControlEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
            parent.RaiseOnBeforeDragOver(parent, e);
        }
    }
}
