/*
 * Declares the .NET event views of the common controls' COM event interfaces. Each X_Event
 * interface lists one control's events as .NET events. Its ComEventInterface attribute pairs the
 * COM source interface with the provider class that implements those events. The runtime uses that
 * pairing to create the provider when code first attaches a handler to a COM object through the
 * interface, and the provider turns each subscription into a sink advised on the control's
 * connection point. ImageListEvents is the only COM source interface declared here, and both it
 * and its X_Event view are empty.
 */
namespace MSComctlLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The image list raises no events: its source interface has no members.
    /// </summary>
    [ComImport, Guid("2C247F22-8591-11D1-B16A-00C0F0283628"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ImageListEvents
    {
    }

    /// <summary>
    /// The attribute's first type names the COM source interface whose connection point is used,
    /// and the second names the provider that implements these events. ComVisible(false) keeps this
    /// interface hidden from COM clients, so only .NET code subscribes through it.
    /// </summary>
    [ComEventInterface(typeof(IProgressBarEvents), typeof(IProgressBarEvents_EventProvider)), ComVisible(false)]
    public interface IProgressBarEvents_Event
    {
        /// <summary>
        /// IProgressBarEvents_EventProvider implements these ten events explicitly. Each one passes
        /// the handler to the provider's add_ or remove_ method of the same name.
        /// </summary>
        event IProgressBarEvents_OLEDragDropEventHandler OLEDragDrop;
        event IProgressBarEvents_OLEDragOverEventHandler OLEDragOver;
        event IProgressBarEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event IProgressBarEvents_OLESetDataEventHandler OLESetData;
        event IProgressBarEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event IProgressBarEvents_OLEStartDragEventHandler OLEStartDrag;
        event IProgressBarEvents_ClickEventHandler Click;
        event IProgressBarEvents_MouseUpEventHandler MouseUp;
        event IProgressBarEvents_MouseMoveEventHandler MouseMove;
        event IProgressBarEvents_MouseDownEventHandler MouseDown;
    }

    /// <summary>
    /// There are twenty tree view events. ITreeViewEvents_EventProvider implements each one
    /// explicitly by handing the handler to its own add_ or remove_ method.
    /// </summary>
    [ComEventInterface(typeof(ITreeViewEvents), typeof(ITreeViewEvents_EventProvider)), ComVisible(false)]
    public interface ITreeViewEvents_Event
    {
        event ITreeViewEvents_OLEDragDropEventHandler OLEDragDrop;
        event ITreeViewEvents_OLEDragOverEventHandler OLEDragOver;
        event ITreeViewEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event ITreeViewEvents_OLESetDataEventHandler OLESetData;
        event ITreeViewEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event ITreeViewEvents_OLEStartDragEventHandler OLEStartDrag;
        event ITreeViewEvents_NodeCheckEventHandler NodeCheck;
        event ITreeViewEvents_DblClickEventHandler DblClick;
        event ITreeViewEvents_ClickEventHandler Click;
        event ITreeViewEvents_MouseUpEventHandler MouseUp;
        event ITreeViewEvents_MouseMoveEventHandler MouseMove;
        event ITreeViewEvents_MouseDownEventHandler MouseDown;
        event ITreeViewEvents_KeyPressEventHandler KeyPress;
        event ITreeViewEvents_KeyUpEventHandler KeyUp;
        event ITreeViewEvents_KeyDownEventHandler KeyDown;
        event ITreeViewEvents_NodeClickEventHandler NodeClick;
        event ITreeViewEvents_ExpandEventHandler Expand;
        event ITreeViewEvents_CollapseEventHandler Collapse;
        /// <summary>
        /// AfterLabelEdit and BeforeLabelEdit also appear in ListViewEvents_Event, but each
        /// interface uses its own delegate type for them.
        /// </summary>
        event ITreeViewEvents_AfterLabelEditEventHandler AfterLabelEdit;
        event ITreeViewEvents_BeforeLabelEditEventHandler BeforeLabelEdit;
    }

    /// <summary>
    /// ISliderEvents_EventProvider implements these fifteen events with public events of the same
    /// names rather than explicit forwards. A handler attached here therefore reaches the same
    /// accessors as one attached to the provider directly.
    /// </summary>
    [ComEventInterface(typeof(ISliderEvents), typeof(ISliderEvents_EventProvider)), ComVisible(false)]
    public interface ISliderEvents_Event
    {
        event ISliderEvents_OLEDragDropEventHandler OLEDragDrop;
        event ISliderEvents_OLEDragOverEventHandler OLEDragOver;
        event ISliderEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event ISliderEvents_OLESetDataEventHandler OLESetData;
        event ISliderEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event ISliderEvents_OLEStartDragEventHandler OLEStartDrag;
        /// <summary>
        /// In the slider, Change and Scroll reach their handlers with no arguments, while the OLE
        /// drag events pass all of their arguments by ref.
        /// </summary>
        event ISliderEvents_ChangeEventHandler Change;
        event ISliderEvents_ScrollEventHandler Scroll;
        event ISliderEvents_MouseUpEventHandler MouseUp;
        event ISliderEvents_MouseMoveEventHandler MouseMove;
        event ISliderEvents_MouseDownEventHandler MouseDown;
        event ISliderEvents_KeyUpEventHandler KeyUp;
        event ISliderEvents_KeyPressEventHandler KeyPress;
        event ISliderEvents_KeyDownEventHandler KeyDown;
        event ISliderEvents_ClickEventHandler Click;
    }

    /// <summary>
    /// These are the thirteen status bar events, forwarded explicitly by
    /// IStatusBarEvents_EventProvider. PanelClick and PanelDblClick appear only in this interface.
    /// </summary>
    [ComEventInterface(typeof(IStatusBarEvents), typeof(IStatusBarEvents_EventProvider)), ComVisible(false)]
    public interface IStatusBarEvents_Event
    {
        event IStatusBarEvents_OLEDragDropEventHandler OLEDragDrop;
        event IStatusBarEvents_OLEDragOverEventHandler OLEDragOver;
        event IStatusBarEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event IStatusBarEvents_OLESetDataEventHandler OLESetData;
        event IStatusBarEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event IStatusBarEvents_OLEStartDragEventHandler OLEStartDrag;
        event IStatusBarEvents_DblClickEventHandler DblClick;
        event IStatusBarEvents_ClickEventHandler Click;
        event IStatusBarEvents_MouseUpEventHandler MouseUp;
        event IStatusBarEvents_MouseMoveEventHandler MouseMove;
        event IStatusBarEvents_MouseDownEventHandler MouseDown;
        event IStatusBarEvents_PanelDblClickEventHandler PanelDblClick;
        event IStatusBarEvents_PanelClickEventHandler PanelClick;
    }

    /// <summary>
    /// These are the twelve image combo events, with explicit forwards in
    /// DImageComboEvents_EventProvider. Dropdown appears only in this interface.
    /// </summary>
    [ComEventInterface(typeof(DImageComboEvents), typeof(DImageComboEvents_EventProvider)), ComVisible(false)]
    public interface DImageComboEvents_Event
    {
        event DImageComboEvents_OLEDragDropEventHandler OLEDragDrop;
        event DImageComboEvents_OLEDragOverEventHandler OLEDragOver;
        event DImageComboEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event DImageComboEvents_OLESetDataEventHandler OLESetData;
        event DImageComboEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event DImageComboEvents_OLEStartDragEventHandler OLEStartDrag;
        event DImageComboEvents_KeyPressEventHandler KeyPress;
        event DImageComboEvents_KeyUpEventHandler KeyUp;
        event DImageComboEvents_KeyDownEventHandler KeyDown;
        event DImageComboEvents_ClickEventHandler Click;
        event DImageComboEvents_DropdownEventHandler Dropdown;
        event DImageComboEvents_ChangeEventHandler Change;
    }

    /// <summary>
    /// This interface declares no events, matching the empty ImageListEvents source, so nothing can
    /// be subscribed through it.
    /// </summary>
    [ComEventInterface(typeof(ImageListEvents), typeof(ImageListEvents_EventProvider)), ComVisible(false)]
    public interface ImageListEvents_Event
    {
    }

    /// <summary>
    /// These are the fourteen tab strip events, and BeforeClick appears only here. The attribute
    /// ties them to ITabStripEvents_EventProvider and the ITabStripEvents source.
    /// </summary>
    [ComEventInterface(typeof(ITabStripEvents), typeof(ITabStripEvents_EventProvider)), ComVisible(false)]
    public interface ITabStripEvents_Event
    {
        event ITabStripEvents_OLEDragDropEventHandler OLEDragDrop;
        event ITabStripEvents_OLEDragOverEventHandler OLEDragOver;
        event ITabStripEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event ITabStripEvents_OLESetDataEventHandler OLESetData;
        event ITabStripEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event ITabStripEvents_OLEStartDragEventHandler OLEStartDrag;
        event ITabStripEvents_BeforeClickEventHandler BeforeClick;
        event ITabStripEvents_MouseUpEventHandler MouseUp;
        event ITabStripEvents_MouseMoveEventHandler MouseMove;
        event ITabStripEvents_MouseDownEventHandler MouseDown;
        event ITabStripEvents_KeyUpEventHandler KeyUp;
        event ITabStripEvents_KeyPressEventHandler KeyPress;
        event ITabStripEvents_KeyDownEventHandler KeyDown;
        event ITabStripEvents_ClickEventHandler Click;
    }

    /// <summary>
    /// These are the fifteen toolbar events. ButtonClick, ButtonDropDown and ButtonMenuClick appear
    /// only in this interface, and IToolbarEvents_EventProvider forwards all fifteen explicitly.
    /// </summary>
    [ComEventInterface(typeof(IToolbarEvents), typeof(IToolbarEvents_EventProvider)), ComVisible(false)]
    public interface IToolbarEvents_Event
    {
        event IToolbarEvents_ButtonDropDownEventHandler ButtonDropDown;
        event IToolbarEvents_ButtonMenuClickEventHandler ButtonMenuClick;
        event IToolbarEvents_OLEDragDropEventHandler OLEDragDrop;
        event IToolbarEvents_OLEDragOverEventHandler OLEDragOver;
        event IToolbarEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event IToolbarEvents_OLESetDataEventHandler OLESetData;
        event IToolbarEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event IToolbarEvents_OLEStartDragEventHandler OLEStartDrag;
        event IToolbarEvents_DblClickEventHandler DblClick;
        event IToolbarEvents_MouseUpEventHandler MouseUp;
        event IToolbarEvents_MouseMoveEventHandler MouseMove;
        event IToolbarEvents_MouseDownEventHandler MouseDown;
        event IToolbarEvents_ClickEventHandler Click;
        event IToolbarEvents_ChangeEventHandler Change;
        event IToolbarEvents_ButtonClickEventHandler ButtonClick;
    }

    /// <summary>
    /// These are the nineteen list view events, each forwarded explicitly by
    /// ListViewEvents_EventProvider. ItemCheck, ItemClick and ColumnClick appear only in this
    /// interface.
    /// </summary>
    [ComEventInterface(typeof(ListViewEvents), typeof(ListViewEvents_EventProvider)), ComVisible(false)]
    public interface ListViewEvents_Event
    {
        event ListViewEvents_ItemCheckEventHandler ItemCheck;
        event ListViewEvents_OLEDragDropEventHandler OLEDragDrop;
        event ListViewEvents_OLEDragOverEventHandler OLEDragOver;
        event ListViewEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event ListViewEvents_OLESetDataEventHandler OLESetData;
        event ListViewEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event ListViewEvents_OLEStartDragEventHandler OLEStartDrag;
        event ListViewEvents_DblClickEventHandler DblClick;
        event ListViewEvents_ClickEventHandler Click;
        event ListViewEvents_MouseUpEventHandler MouseUp;
        event ListViewEvents_MouseMoveEventHandler MouseMove;
        event ListViewEvents_MouseDownEventHandler MouseDown;
        event ListViewEvents_KeyPressEventHandler KeyPress;
        event ListViewEvents_KeyUpEventHandler KeyUp;
        event ListViewEvents_KeyDownEventHandler KeyDown;
        event ListViewEvents_ItemClickEventHandler ItemClick;
        event ListViewEvents_ColumnClickEventHandler ColumnClick;
        event ListViewEvents_AfterLabelEditEventHandler AfterLabelEdit;
        event ListViewEvents_BeforeLabelEditEventHandler BeforeLabelEdit;
    }
}
