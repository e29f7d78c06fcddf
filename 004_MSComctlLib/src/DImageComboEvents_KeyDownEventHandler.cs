/*
 * Key down handler receiving KeyCode and Shift by value; not COM visible.
 */
namespace MSComctlLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DImageComboEvents_KeyDownEventHandler(short KeyCode, short Shift);
}
