/*
 * Handler signature for an OLE drag-over on the tab strip. All seven arguments are by ref, so
 * changes the handler makes go back to the caller.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void ITabStripEvents_OLEDragOverEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In][Out] ref int Effect, [In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float x, [In][Out] ref float y, [In][Out] ref short State);
