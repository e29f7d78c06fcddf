/*
 * Defines the events an image combo COM control raises: changes, drop-down, clicks, keys and OLE
 * drag and drop. A sink implementing it is called by DispId, and the delegate types beside it give
 * .NET handlers the same signatures. Parameters marked In, Out carry values both ways, so changes
 * a handler makes go back to the control.
 */
namespace MSComctlLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// InterfaceIsIDispatch makes this a dispatch-only source interface, so events arrive through
    /// IDispatch::Invoke keyed by DispId, and the names here do not affect binding.
    /// </summary>
    [TypeLibType((short) 0x1010), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), ComImport, Guid("DD9DA665-8594-11D1-B16A-00C0F0283628")]
    public interface DImageComboEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(1)]
        void Change();
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        void Dropdown();
        /// <summary>
        /// -600, -602, -603 and -604 are the standard COM ids for click, key down, key press and
        /// key up, which lets containers recognize these events.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(-600)]
        void Click();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(-602)]
        void KeyDown(short KeyCode, short Shift);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(-604)]
        void KeyUp(short KeyCode, short Shift);
        /// <summary>
        /// KeyAscii is passed by reference, so a handler that changes it hands the new value back
        /// to the control.
        /// </summary>
        [DispId(-603), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        void KeyPress(ref short KeyAscii);
        /// <summary>
        /// Every argument is In, Out: the control supplies the drag state and reads back whatever
        /// the handler writes, such as Effect.
        /// </summary>
        [DispId(0x612), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        void OLEDragOver([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);
        [DispId(0x613), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        void OLEDragDrop([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x610)]
        void OLESetData([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref short DataFormat);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x60e)]
        void OLEStartDrag([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int AllowedEffects);
        /// <summary>
        /// Both values return to the control after the handler runs, so setting Effect or
        /// DefaultCursors here changes what the control sees.
        /// </summary>
        [DispId(0x60f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        void OLEGiveFeedback([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
        [DispId(0x611), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        void OLECompleteDrag([In, Out] ref int Effect);
    }
}
