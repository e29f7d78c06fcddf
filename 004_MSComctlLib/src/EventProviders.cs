/*
 * Gives each control's event provider its X_Event interface events and its teardown routine. The
 * explicit interface events hold no state of their own: each add or remove only passes the
 * delegate on to the provider's add_ or remove_ method for the same event. Each teardown takes a
 * lock on the provider, walks m_aEventSinkHelpers, and unadvises every sink by the cookie it
 * stored. It then clears m_ConnectionPoint and the list together. Some providers get the teardown
 * as a destructor and others as a private method named Finalize. The slider part has only the
 * teardown, because its public events already implement ISliderEvents_Event.
 */
namespace MSComctlLib
{
    // The parts of the event providers that join them to their X_Event interface and end their connections.

    internal sealed partial class IProgressBarEvents_EventProvider
    {
        /// <summary>
        /// An explicit implementation is reached only through an IProgressBarEvents_Event
        /// reference. The accessor keeps nothing itself and passes value straight on, so every
        /// bookkeeping rule for this event lives in add_OLEDragDrop and remove_OLEDragDrop.
        /// </summary>
        event IProgressBarEvents_OLEDragDropEventHandler IProgressBarEvents_Event.OLEDragDrop { add { add_OLEDragDrop(value); } remove { remove_OLEDragDrop(value); } }
        event IProgressBarEvents_OLEDragOverEventHandler IProgressBarEvents_Event.OLEDragOver { add { add_OLEDragOver(value); } remove { remove_OLEDragOver(value); } }
        event IProgressBarEvents_OLECompleteDragEventHandler IProgressBarEvents_Event.OLECompleteDrag { add { add_OLECompleteDrag(value); } remove { remove_OLECompleteDrag(value); } }
        event IProgressBarEvents_OLESetDataEventHandler IProgressBarEvents_Event.OLESetData { add { add_OLESetData(value); } remove { remove_OLESetData(value); } }
        event IProgressBarEvents_OLEGiveFeedbackEventHandler IProgressBarEvents_Event.OLEGiveFeedback { add { add_OLEGiveFeedback(value); } remove { remove_OLEGiveFeedback(value); } }
        event IProgressBarEvents_OLEStartDragEventHandler IProgressBarEvents_Event.OLEStartDrag { add { add_OLEStartDrag(value); } remove { remove_OLEStartDrag(value); } }
        event IProgressBarEvents_ClickEventHandler IProgressBarEvents_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event IProgressBarEvents_MouseUpEventHandler IProgressBarEvents_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event IProgressBarEvents_MouseMoveEventHandler IProgressBarEvents_Event.MouseMove { add { add_MouseMove(value); } remove { remove_MouseMove(value); } }
        event IProgressBarEvents_MouseDownEventHandler IProgressBarEvents_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        ~IProgressBarEvents_EventProvider()
        {
            // Both fields are read and cleared under the provider's own monitor. Any code that
            // locks the same object therefore never sees the list half unadvised or one field
            // cleared without the other.
            lock (this)
            {
                // A null connection point means there is nothing to unadvise, and the list may be
                // null as well, so the whole block is skipped. After one run has cleared the
                // fields, a second run arrives here and does nothing.
                if (m_ConnectionPoint != null)
                {
                    // Sinks are unadvised in list order using each sink's stored cookie. For
                    // example, two sinks holding cookies 5 and 9 lead to Unadvise(5) and then
                    // Unadvise(9). If an Unadvise call throws, the remaining sinks stay advised
                    // and both fields keep their values, because the clearing lines below are not
                    // reached.
                    foreach (IProgressBarEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    // The connection point is cleared only after every Unadvise call has used it.
                    // This drops the provider's reference to the connection point.
                    m_ConnectionPoint = null;
                    // With the list dropped too, both fields are null together again, which is the
                    // same pair of nulls the slider provider starts from before its first add.
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class ITreeViewEvents_EventProvider
    {
        /// <summary>
        /// There are twenty forwards, one per ITreeViewEvents_Event event. Each passes value
        /// unchanged to the provider's add_ or remove_ method of the same name.
        /// </summary>
        event ITreeViewEvents_OLEDragDropEventHandler ITreeViewEvents_Event.OLEDragDrop { add { add_OLEDragDrop(value); } remove { remove_OLEDragDrop(value); } }
        event ITreeViewEvents_OLEDragOverEventHandler ITreeViewEvents_Event.OLEDragOver { add { add_OLEDragOver(value); } remove { remove_OLEDragOver(value); } }
        event ITreeViewEvents_OLECompleteDragEventHandler ITreeViewEvents_Event.OLECompleteDrag { add { add_OLECompleteDrag(value); } remove { remove_OLECompleteDrag(value); } }
        event ITreeViewEvents_OLESetDataEventHandler ITreeViewEvents_Event.OLESetData { add { add_OLESetData(value); } remove { remove_OLESetData(value); } }
        event ITreeViewEvents_OLEGiveFeedbackEventHandler ITreeViewEvents_Event.OLEGiveFeedback { add { add_OLEGiveFeedback(value); } remove { remove_OLEGiveFeedback(value); } }
        event ITreeViewEvents_OLEStartDragEventHandler ITreeViewEvents_Event.OLEStartDrag { add { add_OLEStartDrag(value); } remove { remove_OLEStartDrag(value); } }
        event ITreeViewEvents_NodeCheckEventHandler ITreeViewEvents_Event.NodeCheck { add { add_NodeCheck(value); } remove { remove_NodeCheck(value); } }
        event ITreeViewEvents_DblClickEventHandler ITreeViewEvents_Event.DblClick { add { add_DblClick(value); } remove { remove_DblClick(value); } }
        event ITreeViewEvents_ClickEventHandler ITreeViewEvents_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event ITreeViewEvents_MouseUpEventHandler ITreeViewEvents_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event ITreeViewEvents_MouseMoveEventHandler ITreeViewEvents_Event.MouseMove { add { add_MouseMove(value); } remove { remove_MouseMove(value); } }
        event ITreeViewEvents_MouseDownEventHandler ITreeViewEvents_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event ITreeViewEvents_KeyPressEventHandler ITreeViewEvents_Event.KeyPress { add { add_KeyPress(value); } remove { remove_KeyPress(value); } }
        event ITreeViewEvents_KeyUpEventHandler ITreeViewEvents_Event.KeyUp { add { add_KeyUp(value); } remove { remove_KeyUp(value); } }
        event ITreeViewEvents_KeyDownEventHandler ITreeViewEvents_Event.KeyDown { add { add_KeyDown(value); } remove { remove_KeyDown(value); } }
        event ITreeViewEvents_NodeClickEventHandler ITreeViewEvents_Event.NodeClick { add { add_NodeClick(value); } remove { remove_NodeClick(value); } }
        event ITreeViewEvents_ExpandEventHandler ITreeViewEvents_Event.Expand { add { add_Expand(value); } remove { remove_Expand(value); } }
        event ITreeViewEvents_CollapseEventHandler ITreeViewEvents_Event.Collapse { add { add_Collapse(value); } remove { remove_Collapse(value); } }
        event ITreeViewEvents_AfterLabelEditEventHandler ITreeViewEvents_Event.AfterLabelEdit { add { add_AfterLabelEdit(value); } remove { remove_AfterLabelEdit(value); } }
        event ITreeViewEvents_BeforeLabelEditEventHandler ITreeViewEvents_Event.BeforeLabelEdit { add { add_BeforeLabelEdit(value); } remove { remove_BeforeLabelEdit(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        ~ITreeViewEvents_EventProvider()
        {
            // A destructor runs on the runtime's finalizer thread once the provider is unreachable
            // and its finalization has not been suppressed. The lock makes it wait for any code
            // still holding the provider's monitor.
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    // The foreach casts each element to ITreeViewEvents_SinkHelper. An entry of
                    // any other type throws InvalidCastException before its cookie is used.
                    foreach (ITreeViewEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class ISliderEvents_EventProvider
    {
        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        private void Finalize()
        {
            // This is an ordinary private method, not a destructor, so it runs only when code
            // calls it. The provider's Dispose calls it and then suppresses finalization.
            lock (this)
            {
                // Dispose can be called more than once. The first run clears m_ConnectionPoint, so
                // later runs skip straight past this block.
                if (m_ConnectionPoint != null)
                {
                    // The slider's add and remove accessors also take lock (this), so they are
                    // shut out while this runs. No sink is added to or removed from the list
                    // mid-loop, which ArrayList's enumerator would reject with
                    // InvalidOperationException.
                    foreach (ISliderEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    // After this, the next add finds m_ConnectionPoint null and calls Init, which
                    // looks the connection point up again and builds a new list. A disposed slider
                    // provider can therefore still take new handlers.
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class IStatusBarEvents_EventProvider
    {
        /// <summary>
        /// There are thirteen forwards for IStatusBarEvents_Event, including PanelClick and
        /// PanelDblClick. Each hands value to the add_ or remove_ method of the same event.
        /// </summary>
        event IStatusBarEvents_OLEDragDropEventHandler IStatusBarEvents_Event.OLEDragDrop { add { add_OLEDragDrop(value); } remove { remove_OLEDragDrop(value); } }
        event IStatusBarEvents_OLEDragOverEventHandler IStatusBarEvents_Event.OLEDragOver { add { add_OLEDragOver(value); } remove { remove_OLEDragOver(value); } }
        event IStatusBarEvents_OLECompleteDragEventHandler IStatusBarEvents_Event.OLECompleteDrag { add { add_OLECompleteDrag(value); } remove { remove_OLECompleteDrag(value); } }
        event IStatusBarEvents_OLESetDataEventHandler IStatusBarEvents_Event.OLESetData { add { add_OLESetData(value); } remove { remove_OLESetData(value); } }
        event IStatusBarEvents_OLEGiveFeedbackEventHandler IStatusBarEvents_Event.OLEGiveFeedback { add { add_OLEGiveFeedback(value); } remove { remove_OLEGiveFeedback(value); } }
        event IStatusBarEvents_OLEStartDragEventHandler IStatusBarEvents_Event.OLEStartDrag { add { add_OLEStartDrag(value); } remove { remove_OLEStartDrag(value); } }
        event IStatusBarEvents_DblClickEventHandler IStatusBarEvents_Event.DblClick { add { add_DblClick(value); } remove { remove_DblClick(value); } }
        event IStatusBarEvents_ClickEventHandler IStatusBarEvents_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event IStatusBarEvents_MouseUpEventHandler IStatusBarEvents_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event IStatusBarEvents_MouseMoveEventHandler IStatusBarEvents_Event.MouseMove { add { add_MouseMove(value); } remove { remove_MouseMove(value); } }
        event IStatusBarEvents_MouseDownEventHandler IStatusBarEvents_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event IStatusBarEvents_PanelDblClickEventHandler IStatusBarEvents_Event.PanelDblClick { add { add_PanelDblClick(value); } remove { remove_PanelDblClick(value); } }
        event IStatusBarEvents_PanelClickEventHandler IStatusBarEvents_Event.PanelClick { add { add_PanelClick(value); } remove { remove_PanelClick(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        ~IStatusBarEvents_EventProvider()
        {
            lock (this)
            {
                // When this is null, no Unadvise is attempted and the list is never touched, even
                // if it is null too.
                if (m_ConnectionPoint != null)
                {
                    // Each m_dwCookie is the value Advise returned for that sink. The loop leaves
                    // the list's contents unchanged, and the list is emptied only by dropping the
                    // reference below.
                    foreach (IStatusBarEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class DImageComboEvents_EventProvider
    {
        /// <summary>
        /// There are twelve forwards for DImageComboEvents_Event, among them Dropdown and Change.
        /// </summary>
        event DImageComboEvents_OLEDragDropEventHandler DImageComboEvents_Event.OLEDragDrop { add { add_OLEDragDrop(value); } remove { remove_OLEDragDrop(value); } }
        event DImageComboEvents_OLEDragOverEventHandler DImageComboEvents_Event.OLEDragOver { add { add_OLEDragOver(value); } remove { remove_OLEDragOver(value); } }
        event DImageComboEvents_OLECompleteDragEventHandler DImageComboEvents_Event.OLECompleteDrag { add { add_OLECompleteDrag(value); } remove { remove_OLECompleteDrag(value); } }
        event DImageComboEvents_OLESetDataEventHandler DImageComboEvents_Event.OLESetData { add { add_OLESetData(value); } remove { remove_OLESetData(value); } }
        event DImageComboEvents_OLEGiveFeedbackEventHandler DImageComboEvents_Event.OLEGiveFeedback { add { add_OLEGiveFeedback(value); } remove { remove_OLEGiveFeedback(value); } }
        event DImageComboEvents_OLEStartDragEventHandler DImageComboEvents_Event.OLEStartDrag { add { add_OLEStartDrag(value); } remove { remove_OLEStartDrag(value); } }
        event DImageComboEvents_KeyPressEventHandler DImageComboEvents_Event.KeyPress { add { add_KeyPress(value); } remove { remove_KeyPress(value); } }
        event DImageComboEvents_KeyUpEventHandler DImageComboEvents_Event.KeyUp { add { add_KeyUp(value); } remove { remove_KeyUp(value); } }
        event DImageComboEvents_KeyDownEventHandler DImageComboEvents_Event.KeyDown { add { add_KeyDown(value); } remove { remove_KeyDown(value); } }
        event DImageComboEvents_ClickEventHandler DImageComboEvents_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event DImageComboEvents_DropdownEventHandler DImageComboEvents_Event.Dropdown { add { add_Dropdown(value); } remove { remove_Dropdown(value); } }
        event DImageComboEvents_ChangeEventHandler DImageComboEvents_Event.Change { add { add_Change(value); } remove { remove_Change(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        private void Finalize()
        {
            // As in the slider and toolbar providers, this is a plain private method named
            // Finalize, so it runs only on an explicit call.
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    // One m_ConnectionPoint serves every sink in the list, so each Unadvise goes
                    // to the same connection point the sink was advised on.
                    foreach (DImageComboEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class ImageListEvents_EventProvider
    {
        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        ~ImageListEvents_EventProvider()
        {
            // ImageListEvents declares no events, so a sink in this list receives no callbacks.
            // The teardown still unadvises whatever cookies the list holds and then clears both
            // fields.
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    foreach (ImageListEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class ITabStripEvents_EventProvider
    {
        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        ~ITabStripEvents_EventProvider()
        {
            // The tab strip uses the same teardown: lock, skip when m_ConnectionPoint is null,
            // unadvise each ITabStripEvents_SinkHelper's cookie, then clear both fields.
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    foreach (ITabStripEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class IToolbarEvents_EventProvider
    {
        /// <summary>
        /// There are fifteen forwards for IToolbarEvents_Event. Explicit implementations are
        /// matched by name, so their order here carries no meaning.
        /// </summary>
        event IToolbarEvents_ButtonDropDownEventHandler IToolbarEvents_Event.ButtonDropDown { add { add_ButtonDropDown(value); } remove { remove_ButtonDropDown(value); } }
        event IToolbarEvents_ButtonMenuClickEventHandler IToolbarEvents_Event.ButtonMenuClick { add { add_ButtonMenuClick(value); } remove { remove_ButtonMenuClick(value); } }
        event IToolbarEvents_OLEDragDropEventHandler IToolbarEvents_Event.OLEDragDrop { add { add_OLEDragDrop(value); } remove { remove_OLEDragDrop(value); } }
        event IToolbarEvents_OLEDragOverEventHandler IToolbarEvents_Event.OLEDragOver { add { add_OLEDragOver(value); } remove { remove_OLEDragOver(value); } }
        event IToolbarEvents_OLECompleteDragEventHandler IToolbarEvents_Event.OLECompleteDrag { add { add_OLECompleteDrag(value); } remove { remove_OLECompleteDrag(value); } }
        event IToolbarEvents_OLESetDataEventHandler IToolbarEvents_Event.OLESetData { add { add_OLESetData(value); } remove { remove_OLESetData(value); } }
        event IToolbarEvents_OLEGiveFeedbackEventHandler IToolbarEvents_Event.OLEGiveFeedback { add { add_OLEGiveFeedback(value); } remove { remove_OLEGiveFeedback(value); } }
        event IToolbarEvents_OLEStartDragEventHandler IToolbarEvents_Event.OLEStartDrag { add { add_OLEStartDrag(value); } remove { remove_OLEStartDrag(value); } }
        event IToolbarEvents_DblClickEventHandler IToolbarEvents_Event.DblClick { add { add_DblClick(value); } remove { remove_DblClick(value); } }
        event IToolbarEvents_MouseUpEventHandler IToolbarEvents_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event IToolbarEvents_MouseMoveEventHandler IToolbarEvents_Event.MouseMove { add { add_MouseMove(value); } remove { remove_MouseMove(value); } }
        event IToolbarEvents_MouseDownEventHandler IToolbarEvents_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event IToolbarEvents_ClickEventHandler IToolbarEvents_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event IToolbarEvents_ChangeEventHandler IToolbarEvents_Event.Change { add { add_Change(value); } remove { remove_Change(value); } }
        event IToolbarEvents_ButtonClickEventHandler IToolbarEvents_Event.ButtonClick { add { add_ButtonClick(value); } remove { remove_ButtonClick(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        private void Finalize()
        {
            // This is another plain private method named Finalize, run only when called. Its lock
            // is the provider object itself, the same one that any code locking this provider
            // takes.
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    foreach (IToolbarEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }

    internal sealed partial class ListViewEvents_EventProvider
    {
        /// <summary>
        /// There are nineteen forwards for ListViewEvents_Event, starting with ItemCheck. None of
        /// them stores the delegate; each only passes value on.
        /// </summary>
        event ListViewEvents_ItemCheckEventHandler ListViewEvents_Event.ItemCheck { add { add_ItemCheck(value); } remove { remove_ItemCheck(value); } }
        event ListViewEvents_OLEDragDropEventHandler ListViewEvents_Event.OLEDragDrop { add { add_OLEDragDrop(value); } remove { remove_OLEDragDrop(value); } }
        event ListViewEvents_OLEDragOverEventHandler ListViewEvents_Event.OLEDragOver { add { add_OLEDragOver(value); } remove { remove_OLEDragOver(value); } }
        event ListViewEvents_OLECompleteDragEventHandler ListViewEvents_Event.OLECompleteDrag { add { add_OLECompleteDrag(value); } remove { remove_OLECompleteDrag(value); } }
        event ListViewEvents_OLESetDataEventHandler ListViewEvents_Event.OLESetData { add { add_OLESetData(value); } remove { remove_OLESetData(value); } }
        event ListViewEvents_OLEGiveFeedbackEventHandler ListViewEvents_Event.OLEGiveFeedback { add { add_OLEGiveFeedback(value); } remove { remove_OLEGiveFeedback(value); } }
        event ListViewEvents_OLEStartDragEventHandler ListViewEvents_Event.OLEStartDrag { add { add_OLEStartDrag(value); } remove { remove_OLEStartDrag(value); } }
        event ListViewEvents_DblClickEventHandler ListViewEvents_Event.DblClick { add { add_DblClick(value); } remove { remove_DblClick(value); } }
        event ListViewEvents_ClickEventHandler ListViewEvents_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event ListViewEvents_MouseUpEventHandler ListViewEvents_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
        event ListViewEvents_MouseMoveEventHandler ListViewEvents_Event.MouseMove { add { add_MouseMove(value); } remove { remove_MouseMove(value); } }
        event ListViewEvents_MouseDownEventHandler ListViewEvents_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event ListViewEvents_KeyPressEventHandler ListViewEvents_Event.KeyPress { add { add_KeyPress(value); } remove { remove_KeyPress(value); } }
        event ListViewEvents_KeyUpEventHandler ListViewEvents_Event.KeyUp { add { add_KeyUp(value); } remove { remove_KeyUp(value); } }
        event ListViewEvents_KeyDownEventHandler ListViewEvents_Event.KeyDown { add { add_KeyDown(value); } remove { remove_KeyDown(value); } }
        event ListViewEvents_ItemClickEventHandler ListViewEvents_Event.ItemClick { add { add_ItemClick(value); } remove { remove_ItemClick(value); } }
        event ListViewEvents_ColumnClickEventHandler ListViewEvents_Event.ColumnClick { add { add_ColumnClick(value); } remove { remove_ColumnClick(value); } }
        event ListViewEvents_AfterLabelEditEventHandler ListViewEvents_Event.AfterLabelEdit { add { add_AfterLabelEdit(value); } remove { remove_AfterLabelEdit(value); } }
        event ListViewEvents_BeforeLabelEditEventHandler ListViewEvents_Event.BeforeLabelEdit { add { add_BeforeLabelEdit(value); } remove { remove_BeforeLabelEdit(value); } }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point; Dispose runs it.
        /// </summary>
        ~ListViewEvents_EventProvider()
        {
            // The lock is taken even on the finalizer thread, so a thread still inside this
            // provider's monitor delays the teardown until it leaves.
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    foreach (ListViewEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    // Clearing the connection point after the loop, not before, keeps it available
                    // for every Unadvise call above.
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }
}
