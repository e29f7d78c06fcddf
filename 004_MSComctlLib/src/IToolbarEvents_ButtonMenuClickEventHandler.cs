/*
 * Handler signature for a toolbar menu-item click; it receives the ButtonMenu as an interface
 * pointer.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void IToolbarEvents_ButtonMenuClickEventHandler([MarshalAs(UnmanagedType.Interface)] ButtonMenu ButtonMenu);
