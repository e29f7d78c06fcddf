/*
 * Handler signature for an OLE drop on the toolbar. All six arguments are by ref, so the handler's
 * changes return to the caller.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void IToolbarEvents_OLEDragDropEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In][Out] ref int Effect, [In][Out] ref short Button, [In][Out] ref short Shift, [In][Out] ref float x, [In][Out] ref float y);
