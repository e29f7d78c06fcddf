/*
 * Handler signature for OLE drag completion; Effect is by ref and can be changed.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void IToolbarEvents_OLECompleteDragEventHandler([In][Out] ref int Effect);
