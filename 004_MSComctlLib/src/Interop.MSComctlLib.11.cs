/*
 * Declares managed wrappers for the ProgressBar, Slider, StatusBar, TabStrip, Toolbar and TreeView
 * controls of the MSComctlLib COM library. It also covers the Tab and Tabs objects and the integer
 * constant sets that their members use. Each class is a ComImport stub whose members have no
 * bodies: the runtime forwards each call to the COM object named by the class's Guid and marshals
 * arguments as the attributes describe. Events on the control classes are connected by the runtime
 * to the event interface named in ComSourceInterfaces. Enum values cross COM as plain integers, so
 * their numbers, not their names, must match what the controls expect.
 */
namespace MSComctlLib
{
    using System;
    using System.Collections;
    using System.Diagnostics.CodeAnalysis;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

#pragma warning disable 0108
#pragma warning disable 1591

    /// <summary>
    /// Creating an instance with new asks COM for the object registered under this Guid. FLicensed
    /// marks the class as licensed, so creation can depend on a license that the class factory
    /// checks. ClassInterfaceType.None exposes no class interface, so the members here are the
    /// runtime's implementations of the listed interfaces. DefaultMember names the member that
    /// late-bound callers such as Type.InvokeMember reach when given an empty member name.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [DefaultMember("ControlDefault")]
    [Guid("35053a22-8589-11d1-b16a-00c0f0283628")]
    [ComSourceInterfaces("MSComctlLib.IProgressBarEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class ProgressBarClass : IProgressBar, ProgressBar, IProgressBarEvents_Event
    {
        /// <summary>
        /// The runtime supplies the add and remove bodies for each event. Adding a handler is what
        /// connects managed code to the IProgressBarEvents source that ComSourceInterfaces lists, a
        /// null-separated list of interface names.
        /// </summary>
        public virtual extern event IProgressBarEvents_OLEDragDropEventHandler OLEDragDrop;
        public virtual extern event IProgressBarEvents_OLEDragOverEventHandler OLEDragOver;
        public virtual extern event IProgressBarEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public virtual extern event IProgressBarEvents_OLESetDataEventHandler OLESetData;
        public virtual extern event IProgressBarEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public virtual extern event IProgressBarEvents_OLEStartDragEventHandler OLEStartDrag;
        public virtual extern event IProgressBarEvents_ClickEventHandler Click;
        public virtual extern event IProgressBarEvents_MouseUpEventHandler MouseUp;
        public virtual extern event IProgressBarEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event IProgressBarEvents_MouseDownEventHandler MouseDown;
        
        /// <summary>
        /// Assigns MouseIcon by value, in the COM property-let form. C# does not treat a let_
        /// method as a property accessor, so callers invoke it as an ordinary method. The picture
        /// crosses as an IPictureDisp interface pointer, and [In] means nothing is copied back.
        /// </summary>
        [SpecialName()]
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_MouseIcon([In()] [ComAliasName("stdole.IPictureDisp")] [MarshalAs(UnmanagedType.Interface)] stdole.IPictureDisp ppPictureDisp);
        /// <summary>
        /// Without PreserveSig, a failing HRESULT from the control is raised in the caller as an
        /// exception rather than being returned.
        /// </summary>
        [DispId(1552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OLEDrag();
        /// <summary>
        /// FHidden keeps this member out of type-library browsers, but code can still call it.
        /// </summary>
        [DispId(-552)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();
        [DispId(-550)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Refresh();
    }
    
    /// <summary>
    /// Values cross COM as 32-bit integers, the default enum base type. A new member must take an
    /// unused number, and existing numbers must not change.
    /// </summary>
    [Guid("8E3867A0-8586-11D1-B16A-00C0F0283628")]
    public enum SbarStyleConstants
    {
        
        sbrNormal = 0,
        
        sbrSimple = 1,
    }
    
    /// <summary>
    /// Two values, 0 and 1. default(ScrollingConstants) is therefore ccScrollingStandard.
    /// </summary>
    [Guid("76B523C3-8579-11D1-B16A-00C0F0283628")]
    public enum ScrollingConstants
    {
        
        ccScrollingStandard = 0,
        
        ccScrollingSmooth = 1,
    }
    
    /// <summary>
    /// Creation and licensing work as for ProgressBarClass. Here DefaultMember names _Value, so
    /// late-bound default access reaches that member instead of ControlDefault.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [DefaultMember("_Value")]
    [Guid("f08df954-8592-11d1-b16a-00c0f0283628")]
    [ComSourceInterfaces("MSComctlLib.ISliderEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class SliderClass : ISlider, Slider, ISliderEvents_Event
    {
        /// <summary>
        /// Change and Scroll sit beside the OLE, mouse, key and click events. All of them are wired
        /// by the runtime to ISliderEvents when a handler is added.
        /// </summary>
        public virtual extern event ISliderEvents_OLEDragDropEventHandler OLEDragDrop;
        public virtual extern event ISliderEvents_OLEDragOverEventHandler OLEDragOver;
        public virtual extern event ISliderEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public virtual extern event ISliderEvents_OLESetDataEventHandler OLESetData;
        public virtual extern event ISliderEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public virtual extern event ISliderEvents_OLEStartDragEventHandler OLEStartDrag;
        public virtual extern event ISliderEvents_ChangeEventHandler Change;
        public virtual extern event ISliderEvents_ScrollEventHandler Scroll;
        public virtual extern event ISliderEvents_MouseUpEventHandler MouseUp;
        public virtual extern event ISliderEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event ISliderEvents_MouseDownEventHandler MouseDown;
        public virtual extern event ISliderEvents_KeyUpEventHandler KeyUp;
        public virtual extern event ISliderEvents_KeyPressEventHandler KeyPress;
        public virtual extern event ISliderEvents_KeyDownEventHandler KeyDown;
        public virtual extern event ISliderEvents_ClickEventHandler Click;
        
        [SpecialName()]
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_MouseIcon([In()] [ComAliasName("stdole.IPictureDisp")] [MarshalAs(UnmanagedType.Interface)] stdole.IPictureDisp ppMouseIcon);
        /// <summary>
        /// Most Slider methods carry PreserveSig, unlike those of the other control classes. With a
        /// void signature the HRESULT the control returns is dropped, so a failed Refresh,
        /// ClearSel, DoClick or AboutBox raises no exception. OLEDrag and let_MouseIcon lack the
        /// flag and do throw on failure.
        /// </summary>
        [DispId(-550)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Refresh();
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ClearSel();
        /// <summary>
        /// Hidden from browsers but callable. Because of PreserveSig, its result is not reported,
        /// just as with Refresh.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-551)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DoClick();
        [DispId(1552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OLEDrag();
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();
    }
    
    /// <summary>
    /// Creation and licensing work as for the other control classes. Unlike ProgressBarClass and
    /// SliderClass, it declares no DefaultMember.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [Guid("8e3867a3-8586-11d1-b16a-00c0f0283628")]
    [ComSourceInterfaces("MSComctlLib.IStatusBarEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class StatusBarClass : IStatusBar, StatusBar, IStatusBarEvents_Event
    {
        /// <summary>
        /// PanelClick and PanelDblClick join the control-wide Click and DblClick. Both pairs are
        /// delivered through IStatusBarEvents.
        /// </summary>
        public virtual extern event IStatusBarEvents_OLEDragDropEventHandler OLEDragDrop;
        public virtual extern event IStatusBarEvents_OLEDragOverEventHandler OLEDragOver;
        public virtual extern event IStatusBarEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public virtual extern event IStatusBarEvents_OLESetDataEventHandler OLESetData;
        public virtual extern event IStatusBarEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public virtual extern event IStatusBarEvents_OLEStartDragEventHandler OLEStartDrag;
        public virtual extern event IStatusBarEvents_DblClickEventHandler DblClick;
        public virtual extern event IStatusBarEvents_ClickEventHandler Click;
        public virtual extern event IStatusBarEvents_MouseUpEventHandler MouseUp;
        public virtual extern event IStatusBarEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event IStatusBarEvents_MouseDownEventHandler MouseDown;
        public virtual extern event IStatusBarEvents_PanelDblClickEventHandler PanelDblClick;
        public virtual extern event IStatusBarEvents_PanelClickEventHandler PanelClick;
        
        /// <summary>
        /// Dispatch id 5 here compares with 4 on ProgressBarClass. Each control numbers its own
        /// members, so a dispatch id is meaningful only within its class.
        /// </summary>
        [SpecialName()]
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_MouseIcon([In()] [ComAliasName("stdole.IPictureDisp")] [MarshalAs(UnmanagedType.Interface)] stdole.IPictureDisp ppMouseIcon);
        [DispId(-550)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Refresh();
        [DispId(1552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OLEDrag();
        [DispId(-552)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();
    }
    
    /// <summary>
    /// Carries no creatable or control flags and no event source. Tab instances come back from
    /// TabsClass.Add and get_Item, and DefaultMember points late-bound callers at _ObjectDefault.
    /// </summary>
    [ComImport()]
    [DefaultMember("_ObjectDefault")]
    [Guid("1efb659a-857c-11d1-b16a-00c0f0283628")]
    [ClassInterface(ClassInterfaceType.None)]
    public class TabClass : ITab, Tab
    {
        
        /// <summary>
        /// Stores any value as a VARIANT. MarshalAs Struct converts the managed object by its
        /// runtime type: for example, an int becomes VT_I4 and a string becomes VT_BSTR.
        /// </summary>
        [SpecialName()]
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_Tag([In()] [MarshalAs(UnmanagedType.Struct)] object pvTag);
    }
    
    /// <summary>
    /// Only 0 and 1 are defined, and 0, tabTabStandard, is the default of an unset field.
    /// </summary>
    [Guid("1EFB6593-857C-11D1-B16A-00C0F0283628")]
    public enum TabSelStyleConstants
    {
        
        tabTabStandard = 0,
        
        tabTabOpposite = 1,
    }
    
    /// <summary>
    /// Hosts a tab strip whose items are Tab objects held in a Tabs collection. Creation follows
    /// the same COM and licensing rules as the other control classes.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [Guid("1efb6596-857c-11d1-b16a-00c0f0283628")]
    [ComSourceInterfaces("MSComctlLib.ITabStripEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class TabStripClass : ITabStrip, TabStrip, ITabStripEvents_Event
    {
        public virtual extern event ITabStripEvents_OLEDragDropEventHandler OLEDragDrop;
        public virtual extern event ITabStripEvents_OLEDragOverEventHandler OLEDragOver;
        public virtual extern event ITabStripEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public virtual extern event ITabStripEvents_OLESetDataEventHandler OLESetData;
        public virtual extern event ITabStripEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public virtual extern event ITabStripEvents_OLEStartDragEventHandler OLEStartDrag;
        public virtual extern event ITabStripEvents_BeforeClickEventHandler BeforeClick;
        public virtual extern event ITabStripEvents_MouseUpEventHandler MouseUp;
        public virtual extern event ITabStripEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event ITabStripEvents_MouseDownEventHandler MouseDown;
        public virtual extern event ITabStripEvents_KeyUpEventHandler KeyUp;
        public virtual extern event ITabStripEvents_KeyPressEventHandler KeyPress;
        public virtual extern event ITabStripEvents_KeyDownEventHandler KeyDown;
        public virtual extern event ITabStripEvents_ClickEventHandler Click;
        
        [SpecialName()]
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_MouseIcon([In()] [ComAliasName("stdole.IPictureDisp")] [MarshalAs(UnmanagedType.Interface)] stdole.IPictureDisp ppMouseIcon);
        /// <summary>
        /// Takes the image list as an IDispatch pointer. The signature accepts any object that
        /// exposes IDispatch and does not restrict its type.
        /// </summary>
        [SpecialName()]
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_ImageList([In()] [MarshalAs(UnmanagedType.IDispatch)] object ppImageList);
        /// <summary>
        /// FNonBrowsable hides this setter from property browsers. The ref VARIANT crosses as a
        /// pointer, and [In] keeps any change the control makes from being copied back to the
        /// caller's variable.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [SpecialName()]
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_SelectedItem([In()] [MarshalAs(UnmanagedType.Struct)] ref object ppSelectedItem);
        [DispId(-550)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Refresh();
        [DispId(1552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OLEDrag();
        [DispId(-552)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();
        /// <summary>
        /// Takes no arguments. Without PreserveSig, a failing HRESULT becomes an exception.
        /// </summary>
        [DispId(22)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DeselectAll();
    }
    
    /// <summary>
    /// tabFlatButtons = 2 extends the 0/1 pattern of the other style sets. A value outside 0..2
    /// still casts in C# without error and is passed to the control unchanged.
    /// </summary>
    [Guid("1efb6591-857c-11d1-b16a-00c0f0283628")]
    public enum TabStyleConstants
    {
        
        tabTabs = 0,
        
        tabButtons = 1,
        
        tabFlatButtons = 2,
    }
    
    /// <summary>
    /// Three values, 0 to 2. As with every enum here, a cast from an int is not range-checked.
    /// </summary>
    [Guid("1efb6590-857c-11d1-b16a-00c0f0283628")]
    public enum TabWidthStyleConstants
    {
        
        tabJustified = 0,
        
        tabNonJustified = 1,
        
        tabFixed = 2,
    }
    
    /// <summary>
    /// A collection of Tab objects. Implementing IEnumerable lets foreach walk it through
    /// GetEnumerator. No TypeLibType flags mark it creatable.
    /// </summary>
    [ComImport()]
    [Guid("1efb6598-857c-11d1-b16a-00c0f0283628")]
    [ClassInterface(ClassInterfaceType.None)]
    public class TabsClass : ITabs, Tabs, System.Collections.IEnumerable
    {
        
        /// <summary>
        /// get_Item and set_Item share dispatch id 2 as the read and write halves of one Item
        /// property. The index is a VARIANT, so the caller may pass an integer or a string, and the
        /// control interprets it.
        /// </summary>
        [SpecialName()]
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Tab get_Item([In()] [MarshalAs(UnmanagedType.Struct)] ref object pvIndex);
        /// <summary>
        /// Replaces the entry at pvIndex with ppTab, which crosses as a COM interface pointer.
        /// </summary>
        [SpecialName()]
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Item([In()] [MarshalAs(UnmanagedType.Struct)] ref object pvIndex, [In()] [MarshalAs(UnmanagedType.Interface)] Tab ppTab);
        /// <summary>
        /// PreserveSig is absent, so an index the control rejects with a failing HRESULT surfaces
        /// as an exception instead of a silent no-op.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In()] [MarshalAs(UnmanagedType.Struct)] ref object pvIndex);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        /// <summary>
        /// All four arguments are optional VARIANTs passed by ref. For one the caller leaves out,
        /// it passes Type.Missing so the control sees it as not supplied. For example, passing
        /// Missing for pvIndex and pvImage while giving pvKey and pvCaption sets only those two.
        /// The new Tab comes back as a COM interface.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Tab Add([In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] ref object pvIndex, [In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] ref object pvKey, [In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] ref object pvCaption, [In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] ref object pvImage);
        /// <summary>
        /// Dispatch id -4 is the standard OLE new-enumerator id. The custom marshaler wraps the
        /// IEnumVARIANT that the control returns as an IEnumerator, whose Current yields each item
        /// as an object.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", MarshalCookie="")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Two placements, 0 and 1. An unset field reads as sldAboveLeft.
    /// </summary>
    [Guid("f08df951-8592-11d1-b16a-00c0f0283628")]
    public enum TextPositionConstants
    {
        
        sldAboveLeft = 0,
        
        sldBelowRight = 1,
    }
    
    /// <summary>
    /// Four values, 0 to 3. Because an unset enum is 0, a default TickStyleConstants is
    /// sldBottomRight, not sldNoTicks.
    /// </summary>
    [Guid("f08df950-8592-11d1-b16a-00c0f0283628")]
    public enum TickStyleConstants
    {
        
        sldBottomRight = 0,
        
        sldTopLeft = 1,
        
        sldBoth = 2,
        
        sldNoTicks = 3,
    }
    
    /// <summary>
    /// Lists ButtonDropDown and ButtonMenuClick among its fifteen events. It takes three image
    /// lists (ImageList, DisabledImageList and HotImageList), each as an IDispatch object.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [Guid("66833fe6-8583-11d1-b16a-00c0f0283628")]
    [ComSourceInterfaces("MSComctlLib.IToolbarEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class ToolbarClass : IToolbar, Toolbar, IToolbarEvents_Event
    {
        public virtual extern event IToolbarEvents_ButtonDropDownEventHandler ButtonDropDown;
        public virtual extern event IToolbarEvents_ButtonMenuClickEventHandler ButtonMenuClick;
        public virtual extern event IToolbarEvents_OLEDragDropEventHandler OLEDragDrop;
        public virtual extern event IToolbarEvents_OLEDragOverEventHandler OLEDragOver;
        public virtual extern event IToolbarEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public virtual extern event IToolbarEvents_OLESetDataEventHandler OLESetData;
        public virtual extern event IToolbarEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public virtual extern event IToolbarEvents_OLEStartDragEventHandler OLEStartDrag;
        public virtual extern event IToolbarEvents_DblClickEventHandler DblClick;
        public virtual extern event IToolbarEvents_MouseUpEventHandler MouseUp;
        public virtual extern event IToolbarEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event IToolbarEvents_MouseDownEventHandler MouseDown;
        public virtual extern event IToolbarEvents_ClickEventHandler Click;
        public virtual extern event IToolbarEvents_ChangeEventHandler Change;
        public virtual extern event IToolbarEvents_ButtonClickEventHandler ButtonClick;
        
        [SpecialName()]
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_MouseIcon([In()] [ComAliasName("stdole.IPictureDisp")] [MarshalAs(UnmanagedType.Interface)] stdole.IPictureDisp ppMouseIcon);
        [SpecialName()]
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_ImageList([In()] [MarshalAs(UnmanagedType.IDispatch)] object ppImageList);
        [DispId(-550)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Refresh();
        /// <summary>
        /// A synchronous COM call: it returns only when the control's method returns, and a failing
        /// HRESULT becomes an exception.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Customize();
        /// <summary>
        /// The three strings are marshaled as BSTRs, and a null string marshals as a null BSTR.
        /// RestoreToolbar takes the same three parameters in the same order.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SaveToolbar([In()] [MarshalAs(UnmanagedType.BStr)] string Key, [In()] [MarshalAs(UnmanagedType.BStr)] string Subkey, [In()] [MarshalAs(UnmanagedType.BStr)] string Value);
        /// <summary>
        /// Uses the same marshaling as SaveToolbar. Without PreserveSig, a failure HRESULT is
        /// thrown to the caller.
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RestoreToolbar([In()] [MarshalAs(UnmanagedType.BStr)] string Key, [In()] [MarshalAs(UnmanagedType.BStr)] string Subkey, [In()] [MarshalAs(UnmanagedType.BStr)] string Value);
        [DispId(1552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OLEDrag();
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();
        /// <summary>
        /// Dispatch ids 17 and 18 sit apart from ImageList's 5. All three image-list setters share
        /// the IDispatch signature.
        /// </summary>
        [SpecialName()]
        [DispId(17)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_DisabledImageList([In()] [MarshalAs(UnmanagedType.IDispatch)] object ppDisabledImageList);
        [SpecialName()]
        [DispId(18)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_HotImageList([In()] [MarshalAs(UnmanagedType.IDispatch)] object ppHotImageList);
    }
    
    /// <summary>
    /// Two styles, 0 and 1. The default is tbrStandard.
    /// </summary>
    [Guid("66833FE2-8583-11D1-B16A-00C0F0283628")]
    public enum ToolbarStyleConstants
    {
        
        tbrStandard = 0,
        
        tbrFlat = 1,
    }
    
    /// <summary>
    /// Two alignments, 0 and 1. An unset field means tbrTextAlignBottom.
    /// </summary>
    [Guid("66833fe3-8583-11d1-b16a-00c0f0283628")]
    public enum ToolbarTextAlignConstants
    {
        
        tbrTextAlignBottom = 0,
        
        tbrTextAlignRight = 1,
    }
    
    /// <summary>
    /// Two values, 0 and 1. default(TreeLineStyleConstants) is tvwTreeLines.
    /// </summary>
    [Guid("c74190b1-8589-11d1-b16a-00c0f0283628")]
    public enum TreeLineStyleConstants
    {
        
        tvwTreeLines = 0,
        
        tvwRootLines = 1,
    }
    
    /// <summary>
    /// Five values, 0 to 4, with tvwChild last. default(TreeRelationshipConstants) is tvwFirst.
    /// </summary>
    [Guid("c74190b3-8589-11d1-b16a-00c0f0283628")]
    public enum TreeRelationshipConstants
    {
        
        tvwFirst = 0,
        
        tvwLast = 1,
        
        tvwNext = 2,
        
        tvwPrevious = 3,
        
        tvwChild = 4,
    }
    
    /// <summary>
    /// The eight values run 0 to 7 without gaps, and the names line up with sums. For example,
    /// tvwTreelinesPlusMinusPictureText = 7 = 4 + 2 + 1 matches tvwTreelinesText (4),
    /// tvwPlusMinusText (2) and tvwPictureText (1). The enum has no Flags attribute, so only the
    /// listed numbers are declared.
    /// </summary>
    [Guid("c74190b2-8589-11d1-b16a-00c0f0283628")]
    public enum TreeStyleConstants
    {
        
        tvwTextOnly = 0,
        
        tvwPictureText = 1,
        
        tvwPlusMinusText = 2,
        
        tvwPlusPictureText = 3,
        
        tvwTreelinesText = 4,
        
        tvwTreelinesPictureText = 5,
        
        tvwTreelinesPlusMinusText = 6,
        
        tvwTreelinesPlusMinusPictureText = 7,
    }
    
    /// <summary>
    /// The largest control wrapper here, with twenty events. It also offers setters for
    /// DropHighlight, SelectedItem, ImageList, MouseIcon and Font, plus queries such as HitTest and
    /// GetVisibleCount.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [Guid("c74190b6-8589-11d1-b16a-00c0f0283628")]
    [ComSourceInterfaces("MSComctlLib.ITreeViewEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class TreeViewClass : ITreeView, TreeView, ITreeViewEvents_Event
    {
        /// <summary>
        /// Every handler is wired to ITreeViewEvents by the runtime. Node-level events such as
        /// NodeClick, NodeCheck, Expand and Collapse come through the same source as the mouse and
        /// key events.
        /// </summary>
        public virtual extern event ITreeViewEvents_OLEDragDropEventHandler OLEDragDrop;
        public virtual extern event ITreeViewEvents_OLEDragOverEventHandler OLEDragOver;
        public virtual extern event ITreeViewEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public virtual extern event ITreeViewEvents_OLESetDataEventHandler OLESetData;
        public virtual extern event ITreeViewEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public virtual extern event ITreeViewEvents_OLEStartDragEventHandler OLEStartDrag;
        public virtual extern event ITreeViewEvents_NodeCheckEventHandler NodeCheck;
        public virtual extern event ITreeViewEvents_DblClickEventHandler DblClick;
        public virtual extern event ITreeViewEvents_ClickEventHandler Click;
        public virtual extern event ITreeViewEvents_MouseUpEventHandler MouseUp;
        public virtual extern event ITreeViewEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event ITreeViewEvents_MouseDownEventHandler MouseDown;
        public virtual extern event ITreeViewEvents_KeyPressEventHandler KeyPress;
        public virtual extern event ITreeViewEvents_KeyUpEventHandler KeyUp;
        public virtual extern event ITreeViewEvents_KeyDownEventHandler KeyDown;
        public virtual extern event ITreeViewEvents_NodeClickEventHandler NodeClick;
        public virtual extern event ITreeViewEvents_ExpandEventHandler Expand;
        public virtual extern event ITreeViewEvents_CollapseEventHandler Collapse;
        public virtual extern event ITreeViewEvents_AfterLabelEditEventHandler AfterLabelEdit;
        public virtual extern event ITreeViewEvents_BeforeLabelEditEventHandler BeforeLabelEdit;
        
        /// <summary>
        /// Takes the node as a ref VARIANT, the same shape as let_SelectedItem. FNonBrowsable keeps
        /// both out of property browsers.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [SpecialName()]
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_DropHighlight([In()] [MarshalAs(UnmanagedType.Struct)] ref object ppNode);
        [SpecialName()]
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_ImageList([In()] [MarshalAs(UnmanagedType.IDispatch)] object ppImageList);
        [SpecialName()]
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_MouseIcon([In()] [ComAliasName("stdole.IPictureDisp")] [MarshalAs(UnmanagedType.Interface)] stdole.IPictureDisp ppMouseIcon);
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [SpecialName()]
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_SelectedItem([In()] [MarshalAs(UnmanagedType.Struct)] ref object ppNode);
        /// <summary>
        /// The font crosses as a stdole IFontDisp interface pointer, so a managed Font object must
        /// first be converted to that interface.
        /// </summary>
        [SpecialName()]
        [DispId(-512)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_Font([In()] [ComAliasName("stdole.IFontDisp")] [MarshalAs(UnmanagedType.Interface)] stdole.IFontDisp ppFont);
        /// <summary>
        /// x and y cross as 4-byte floats. The returned Node is a COM interface pointer that the
        /// runtime wraps.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Node HitTest([In()] float x, [In()] float y);
        /// <summary>
        /// Without PreserveSig, the control's retval becomes the int result, and a failing HRESULT
        /// throws instead of returning a count.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetVisibleCount();
        /// <summary>
        /// Takes no arguments. As elsewhere, a failing HRESULT is thrown.
        /// </summary>
        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void StartLabelEdit();
        [DispId(-550)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Refresh();
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AboutBox();
        [DispId(1552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void OLEDrag();
    }
    
    /// <summary>
    /// Hidden at both the type and member level. Unlike the other enums here, it has no Guid
    /// attribute. vbFlat is 0 and vb3D is 1.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public enum VB4AppearanceConstants
    {
        
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        vbFlat = 0,
        
        [TypeLibVar(TypeLibVarFlags.FHidden)]
        vb3D = 1,
    }
    
    /// <summary>
    /// tbrUnpressed is 0, so an unset ValueConstants reads as unpressed.
    /// </summary>
    [Guid("66833FE1-8583-11D1-B16A-00C0F0283628")]
    public enum ValueConstants
    {
        
        tbrUnpressed = 0,
        
        tbrPressed = 1,
    }
#pragma warning restore 1591
#pragma warning restore 0108
}
