/*
 * Handler signature for the toolbar click event, which carries no arguments.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void IToolbarEvents_ClickEventHandler();
