/*
 * Handler shape for the Dropdown event; hidden from COM.
 */
namespace MSComctlLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DImageComboEvents_DropdownEventHandler();
}
