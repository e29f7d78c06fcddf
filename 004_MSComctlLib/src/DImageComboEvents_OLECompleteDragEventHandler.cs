/*
 * Completion handler; Effect is In, Out, so the handler may change it.
 */
namespace MSComctlLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DImageComboEvents_OLECompleteDragEventHandler([In, Out] ref int Effect);
}
