/*
 * Handler signature for mouse down on the toolbar: short Button and Shift codes plus integer pixel
 * coordinates.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MSComctlLib;

[ComVisible(false)]
public delegate void IToolbarEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
