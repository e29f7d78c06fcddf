/*
 * Handler for the start of an OLE drag. The handler can replace the data object and the allowed
 * effects in place.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void ITabStripEvents_OLEStartDragEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In][Out] ref int AllowedEffects);
