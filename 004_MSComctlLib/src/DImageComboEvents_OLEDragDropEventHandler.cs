/*
 * Drop handler; all six arguments are In, Out, so edits, including the DataObject reference, flow
 * back to the caller.
 */
namespace MSComctlLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DImageComboEvents_OLEDragDropEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
}
