/*
 * Key press handler; KeyAscii by reference so edits reach the control.
 */
namespace MSComctlLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DImageComboEvents_KeyPressEventHandler(ref short KeyAscii);
}
