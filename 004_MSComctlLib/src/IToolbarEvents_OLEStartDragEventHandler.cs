/*
 * Handler for the start of a toolbar OLE drag. The data object and the allowed effects can be
 * changed in place.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void IToolbarEvents_OLEStartDragEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In][Out] ref int AllowedEffects);
