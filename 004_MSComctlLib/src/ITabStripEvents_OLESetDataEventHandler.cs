/*
 * Handler for an OLE set-data request. The data object and the format are both by ref, so the
 * handler can replace them.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void ITabStripEvents_OLESetDataEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In][Out] ref short DataFormat);
