/*
 * Each provider makes its _Event interface's events forward a handler to the provider's own add_
 * or remove_ method for that event, so subscribing through the interface and calling those methods
 * take the same path. Teardown takes the provider's own lock, and if a connection point is still
 * held, unadvises each sink helper by the cookie it stored. It then clears the connection point
 * and the helper list, so a later run finds null and does nothing. Teardown works the same way in
 * all six providers.
 */
namespace MSForms
{
    // The parts of the event providers that join them to their X_Event interface and end their connections.

    internal sealed partial class LabelControlEvents_EventProvider
    {
        /// <summary>
        /// The events are implemented explicitly, so they are reachable only through a
        /// LabelControlEvents_Event reference. Each accessor passes the delegate straight to add_X
        /// or remove_X, so whatever a subscription needs is done there.
        /// </summary>
        event LabelControlEvents_MouseUpEventHandler LabelControlEvents_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event LabelControlEvents_MouseMoveEventHandler LabelControlEvents_Event.MouseMove { add { add_MouseMove(value); } remove { remove_MouseMove(value); } }
        event LabelControlEvents_MouseDownEventHandler LabelControlEvents_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event LabelControlEvents_ErrorEventHandler LabelControlEvents_Event.Error { add { add_Error(value); } remove { remove_Error(value); } }
        event LabelControlEvents_DblClickEventHandler LabelControlEvents_Event.DblClick { add { add_DblClick(value); } remove { remove_DblClick(value); } }
        event LabelControlEvents_ClickEventHandler LabelControlEvents_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event LabelControlEvents_BeforeDropOrPasteEventHandler LabelControlEvents_Event.BeforeDropOrPaste { add { add_BeforeDropOrPaste(value); } remove { remove_BeforeDropOrPaste(value); } }
        event LabelControlEvents_BeforeDragOverEventHandler LabelControlEvents_Event.BeforeDragOver { add { add_BeforeDragOver(value); } remove { remove_BeforeDragOver(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        private void Finalize()
        {
            // Locking the provider object makes the null check, the unadvise loop and the clearing
            // a single step for any code that locks the same instance. Because of this, two
            // overlapping runs cannot both unadvise the same cookies.
            lock (this)
            {
                // A null connection point makes the method a no-op, so calling it again after
                // teardown does nothing.
                if (m_ConnectionPoint != null)
                {
                    // Each helper keeps the cookie under which it was advised, and handing that
                    // cookie to Unadvise detaches that helper. If Unadvise throws, the loop stops
                    // and the two fields below stay set.
                    foreach (LabelControlEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    // Clearing both fields releases the provider's hold on the connection point
                    // and the helpers, and a later call's null check reads this state.
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class WHTMLControlEvents2_EventProvider
    {
        /// <summary>
        /// Click is the only event, forwarded to add_Click or remove_Click.
        /// </summary>
        event WHTMLControlEvents2_ClickEventHandler WHTMLControlEvents2_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        private void Finalize()
        {
            // Same lock, check, unadvise and clear sequence as the label provider.
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    // Detaches each helper by its stored cookie; an exception here leaves both
                    // fields set.
                    foreach (WHTMLControlEvents2_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class WHTMLControlEvents3_EventProvider
    {
        /// <summary>
        /// Only Click, forwarded to add_Click or remove_Click.
        /// </summary>
        event WHTMLControlEvents3_ClickEventHandler WHTMLControlEvents3_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        private void Finalize()
        {
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    // Unadvises each helper by its cookie before the fields are cleared.
                    foreach (WHTMLControlEvents3_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class WHTMLControlEvents1_EventProvider
    {
        /// <summary>
        /// Only Click, forwarded to add_Click or remove_Click.
        /// </summary>
        event WHTMLControlEvents1_ClickEventHandler WHTMLControlEvents1_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        private void Finalize()
        {
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    // Unadvises each helper by its cookie before the fields are cleared.
                    foreach (WHTMLControlEvents1_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class WHTMLControlEvents6_EventProvider
    {
        /// <summary>
        /// Only Click, forwarded to add_Click or remove_Click.
        /// </summary>
        event WHTMLControlEvents6_ClickEventHandler WHTMLControlEvents6_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        private void Finalize()
        {
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    // Unadvises each helper by its cookie before the fields are cleared.
                    foreach (WHTMLControlEvents6_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class MultiPageEvents_EventProvider
    {
        /// <summary>
        /// All seventeen events are forwarded to the matching add_ and remove_ methods,
        /// Index-carrying or not.
        /// </summary>
        event MultiPageEvents_ZoomEventHandler MultiPageEvents_Event.Zoom { add { add_Zoom(value); } remove { remove_Zoom(value); } }
        event MultiPageEvents_ScrollEventHandler MultiPageEvents_Event.Scroll { add { add_Scroll(value); } remove { remove_Scroll(value); } }
        event MultiPageEvents_RemoveControlEventHandler MultiPageEvents_Event.RemoveControl { add { add_RemoveControl(value); } remove { remove_RemoveControl(value); } }
        event MultiPageEvents_MouseUpEventHandler MultiPageEvents_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event MultiPageEvents_MouseMoveEventHandler MultiPageEvents_Event.MouseMove { add { add_MouseMove(value); } remove { remove_MouseMove(value); } }
        event MultiPageEvents_MouseDownEventHandler MultiPageEvents_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event MultiPageEvents_LayoutEventHandler MultiPageEvents_Event.Layout { add { add_Layout(value); } remove { remove_Layout(value); } }
        event MultiPageEvents_KeyUpEventHandler MultiPageEvents_Event.KeyUp { add { add_KeyUp(value); } remove { remove_KeyUp(value); } }
        event MultiPageEvents_KeyPressEventHandler MultiPageEvents_Event.KeyPress { add { add_KeyPress(value); } remove { remove_KeyPress(value); } }
        event MultiPageEvents_KeyDownEventHandler MultiPageEvents_Event.KeyDown { add { add_KeyDown(value); } remove { remove_KeyDown(value); } }
        event MultiPageEvents_ErrorEventHandler MultiPageEvents_Event.Error { add { add_Error(value); } remove { remove_Error(value); } }
        event MultiPageEvents_DblClickEventHandler MultiPageEvents_Event.DblClick { add { add_DblClick(value); } remove { remove_DblClick(value); } }
        event MultiPageEvents_ClickEventHandler MultiPageEvents_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event MultiPageEvents_ChangeEventHandler MultiPageEvents_Event.Change { add { add_Change(value); } remove { remove_Change(value); } }
        event MultiPageEvents_BeforeDropOrPasteEventHandler MultiPageEvents_Event.BeforeDropOrPaste { add { add_BeforeDropOrPaste(value); } remove { remove_BeforeDropOrPaste(value); } }
        event MultiPageEvents_BeforeDragOverEventHandler MultiPageEvents_Event.BeforeDragOver { add { add_BeforeDragOver(value); } remove { remove_BeforeDragOver(value); } }
        event MultiPageEvents_AddControlEventHandler MultiPageEvents_Event.AddControl { add { add_AddControl(value); } remove { remove_AddControl(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        ~MultiPageEvents_EventProvider()
        {
            // Declared as a destructor, this body can run on the finalizer thread after the
            // provider is collected. Taking the same lock and checking for null keep it from
            // repeating a teardown that has already happened.
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    // Each MultiPage helper is unadvised by its own cookie.
                    foreach (MultiPageEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class MdcCheckBoxEvents_EventProvider
    {
        /// <summary>
        /// All twelve events are forwarded to the matching add_ and remove_ methods.
        /// </summary>
        event MdcCheckBoxEvents_MouseUpEventHandler MdcCheckBoxEvents_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event MdcCheckBoxEvents_MouseMoveEventHandler MdcCheckBoxEvents_Event.MouseMove { add { add_MouseMove(value); } remove { remove_MouseMove(value); } }
        event MdcCheckBoxEvents_MouseDownEventHandler MdcCheckBoxEvents_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event MdcCheckBoxEvents_KeyUpEventHandler MdcCheckBoxEvents_Event.KeyUp { add { add_KeyUp(value); } remove { remove_KeyUp(value); } }
        event MdcCheckBoxEvents_KeyPressEventHandler MdcCheckBoxEvents_Event.KeyPress { add { add_KeyPress(value); } remove { remove_KeyPress(value); } }
        event MdcCheckBoxEvents_KeyDownEventHandler MdcCheckBoxEvents_Event.KeyDown { add { add_KeyDown(value); } remove { remove_KeyDown(value); } }
        event MdcCheckBoxEvents_ErrorEventHandler MdcCheckBoxEvents_Event.Error { add { add_Error(value); } remove { remove_Error(value); } }
        event MdcCheckBoxEvents_DblClickEventHandler MdcCheckBoxEvents_Event.DblClick { add { add_DblClick(value); } remove { remove_DblClick(value); } }
        event MdcCheckBoxEvents_ClickEventHandler MdcCheckBoxEvents_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event MdcCheckBoxEvents_ChangeEventHandler MdcCheckBoxEvents_Event.Change { add { add_Change(value); } remove { remove_Change(value); } }
        event MdcCheckBoxEvents_BeforeDropOrPasteEventHandler MdcCheckBoxEvents_Event.BeforeDropOrPaste { add { add_BeforeDropOrPaste(value); } remove { remove_BeforeDropOrPaste(value); } }
        event MdcCheckBoxEvents_BeforeDragOverEventHandler MdcCheckBoxEvents_Event.BeforeDragOver { add { add_BeforeDragOver(value); } remove { remove_BeforeDragOver(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        private void Finalize()
        {
            // Same lock and null check as the other providers, so a second call finds nothing left
            // to release.
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    // Unadvises each helper by its cookie; if a call throws, the fields are not
                    // cleared.
                    foreach (MdcCheckBoxEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }
}
