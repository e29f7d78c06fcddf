/*
 * Handler signature for a toolbar button click; it receives the Button as an interface pointer.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void IToolbarEvents_ButtonClickEventHandler([MarshalAs(UnmanagedType.Interface)] Button Button);
