/*
 * Declares the interface types that C# code names and instantiates for this library's controls and
 * collections. Each interface marked ComImport, Guid and CoClass lets new X() on the interface
 * create the paired class, so new ListView() builds a ListViewClass and returns it typed as
 * ListView. The interface's members come from the interface it extends. Interfaces that also
 * extend an _Event interface expose that interface's events on the same object. ButtonMenu carries
 * only the dispatch attribute and no CoClass, so new cannot be used on it.
 */
namespace MSComctlLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid identifies this interface to COM. CoClass(typeof(ButtonClass)) is what lets new
    /// Button() compile and build a ButtonClass.
    /// </summary>
    [ComImport, Guid("66833FE9-8583-11D1-B16A-00C0F0283628"), CoClass(typeof(ButtonClass))]
    public interface Button : IButton
    {
    }

    // No I-interface, class or id of its own is in this library: a plain dispatch interface.
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ButtonMenu
    {
    }

    /// <summary>
    /// This uses the same pattern for a collection: it is created through ButtonsClass and has the
    /// members of IButtons.
    /// </summary>
    [ComImport, Guid("66833FE7-8583-11D1-B16A-00C0F0283628"), CoClass(typeof(ButtonsClass))]
    public interface Buttons : IButtons
    {
    }

    [ComImport, Guid("66833FEB-8583-11D1-B16A-00C0F0283628"), CoClass(typeof(ButtonMenusClass))]
    public interface ButtonMenus : IButtonMenus
    {
    }

    [ComImport, Guid("BDD1F051-858B-11D1-B16A-00C0F0283628"), CoClass(typeof(ColumnHeaderClass))]
    public interface ColumnHeader : IColumnHeader
    {
    }

    [ComImport, Guid("BDD1F050-858B-11D1-B16A-00C0F0283628"), CoClass(typeof(ColumnHeadersClass))]
    public interface ColumnHeaders : IColumnHeaders
    {
    }

    [ComImport, Guid("DD9DA660-8594-11D1-B16A-00C0F0283628"), CoClass(typeof(ComboItemClass))]
    public interface ComboItem : IComboItem
    {
    }

    [ComImport, Guid("DD9DA662-8594-11D1-B16A-00C0F0283628"), CoClass(typeof(ComboItemsClass))]
    public interface ComboItems : IComboItems
    {
    }

    [ComImport, Guid("C8A3DC00-8593-11D1-B16A-00C0F0283628"), CoClass(typeof(ControlsClass))]
    public interface Controls : IControls
    {
    }

    /// <summary>
    /// The name here differs from the extended interface, IVBDataObject, unlike most entries in
    /// this file.
    /// </summary>
    [ComImport, Guid("2334D2B1-713E-11CF-8AE5-00AA00C00905"), CoClass(typeof(DataObjectClass))]
    public interface DataObject : IVBDataObject
    {
    }

    [ComImport, Guid("2334D2B3-713E-11CF-8AE5-00AA00C00905"), CoClass(typeof(DataObjectFilesClass))]
    public interface DataObjectFiles : IVBDataObjectFiles
    {
    }

    /// <summary>
    /// This extends both the member interface and the event interface, so handlers can be attached
    /// directly on a variable of type ImageCombo.
    /// </summary>
    [ComImport, Guid("DD9DA664-8594-11D1-B16A-00C0F0283628"), CoClass(typeof(ImageComboClass))]
    public interface ImageCombo : IImageCombo, DImageComboEvents_Event
    {
    }

    [ComImport, Guid("2C247F21-8591-11D1-B16A-00C0F0283628"), CoClass(typeof(ImageListClass))]
    public interface ImageList : IImageList, ImageListEvents_Event
    {
    }

    /// <summary>
    /// This extends IImage rather than an interface named after ListImage, so its members are
    /// IImage's.
    /// </summary>
    [ComImport, Guid("2C247F26-8591-11D1-B16A-00C0F0283628"), CoClass(typeof(ListImageClass))]
    public interface ListImage : IImage
    {
    }

    [ComImport, Guid("2C247F24-8591-11D1-B16A-00C0F0283628"), CoClass(typeof(ListImagesClass))]
    public interface ListImages : IImages
    {
    }

    [ComImport, Guid("BDD1F04E-858B-11D1-B16A-00C0F0283628"), CoClass(typeof(ListItemClass))]
    public interface ListItem : IListItem
    {
    }

    [ComImport, Guid("BDD1F04C-858B-11D1-B16A-00C0F0283628"), CoClass(typeof(ListItemsClass))]
    public interface ListItems : IListItems
    {
    }

    [ComImport, Guid("BDD1F055-858B-11D1-B16A-00C0F0283628"), CoClass(typeof(ListSubItemClass))]
    public interface ListSubItem : IListSubItem
    {
    }

    [ComImport, Guid("BDD1F053-858B-11D1-B16A-00C0F0283628"), CoClass(typeof(ListSubItemsClass))]
    public interface ListSubItems : IListSubItems
    {
    }

    /// <summary>
    /// The members come from IListView and the events from ListViewEvents_Event, both reached
    /// through one ListView reference.
    /// </summary>
    [ComImport, Guid("BDD1F049-858B-11D1-B16A-00C0F0283628"), CoClass(typeof(ListViewClass))]
    public interface ListView : IListView, ListViewEvents_Event
    {
    }

    [ComImport, Guid("C74190B8-8589-11D1-B16A-00C0F0283628"), CoClass(typeof(NodeClass))]
    public interface Node : INode
    {
    }

    [ComImport, Guid("C74190B7-8589-11D1-B16A-00C0F0283628"), CoClass(typeof(NodesClass))]
    public interface Nodes : INodes
    {
    }

    [ComImport, Guid("8E3867AA-8586-11D1-B16A-00C0F0283628"), CoClass(typeof(PanelClass))]
    public interface Panel : IPanel
    {
    }

    [ComImport, Guid("8E3867A4-8586-11D1-B16A-00C0F0283628"), CoClass(typeof(PanelsClass))]
    public interface Panels : IPanels
    {
    }

    /// <summary>
    /// The event interface name here starts with I (IProgressBarEvents_Event), unlike
    /// ListViewEvents_Event above.
    /// </summary>
    [ComImport, Guid("35053A20-8589-11D1-B16A-00C0F0283628"), CoClass(typeof(ProgressBarClass))]
    public interface ProgressBar : IProgressBar, IProgressBarEvents_Event
    {
    }

    [ComImport, Guid("F08DF952-8592-11D1-B16A-00C0F0283628"), CoClass(typeof(SliderClass))]
    public interface Slider : ISlider, ISliderEvents_Event
    {
    }

    [ComImport, Guid("8E3867A1-8586-11D1-B16A-00C0F0283628"), CoClass(typeof(StatusBarClass))]
    public interface StatusBar : IStatusBar, IStatusBarEvents_Event
    {
    }

    [ComImport, Guid("1EFB6599-857C-11D1-B16A-00C0F0283628"), CoClass(typeof(TabClass))]
    public interface Tab : ITab
    {
    }

    [ComImport, Guid("1EFB6597-857C-11D1-B16A-00C0F0283628"), CoClass(typeof(TabsClass))]
    public interface Tabs : ITabs
    {
    }

    [ComImport, Guid("1EFB6594-857C-11D1-B16A-00C0F0283628"), CoClass(typeof(TabStripClass))]
    public interface TabStrip : ITabStrip, ITabStripEvents_Event
    {
    }

    /// <summary>
    /// As with the other controls, creating a Toolbar gives one object that offers both the
    /// IToolbar members and the IToolbarEvents_Event events.
    /// </summary>
    [ComImport, Guid("66833FE4-8583-11D1-B16A-00C0F0283628"), CoClass(typeof(ToolbarClass))]
    public interface Toolbar : IToolbar, IToolbarEvents_Event
    {
    }

    /// <summary>
    /// new TreeView() builds a TreeViewClass. Its nodes are typed as the Node and Nodes interfaces
    /// declared above.
    /// </summary>
    [ComImport, Guid("C74190B4-8589-11D1-B16A-00C0F0283628"), CoClass(typeof(TreeViewClass))]
    public interface TreeView : ITreeView, ITreeViewEvents_Event
    {
    }
}
