/*
 * Handler signature for a toolbar button drop-down; it receives the Button as an interface
 * pointer.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void IToolbarEvents_ButtonDropDownEventHandler([MarshalAs(UnmanagedType.Interface)] Button Button);
