/*
 * Handler for OLE drag feedback. Changes to the by-ref Effect and DefaultCursors flow back to the
 * caller.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void ITabStripEvents_OLEGiveFeedbackEventHandler([In][Out] ref int Effect, [In][Out] ref bool DefaultCursors);
