/*
 * Declares managed views of COM types from the MSComctlLib type library, so .NET code can call the
 * control objects' collections, items, images and data objects. The interfaces and classes carry
 * no logic. Each call goes through COM interop to the native object, which does the work.
 * Attributes such as DispId, MarshalAs, Guid and Optional decide how arguments become VARIANTs,
 * BSTRs or interface pointers, and which native member gets called. Collection interfaces share
 * one pattern: Item get/set, Add, Remove and Clear take VARIANT indexes, and a hidden enumerator
 * member makes them usable in foreach.
 */
namespace MSComctlLib
{
    /// <summary>
    /// Both parameters are in/out by reference, so a handler can replace the DataObject or narrow
    /// AllowedEffects, and the new values flow back to the native caller. ComVisible(false) keeps
    /// this delegate type out of anything exported to COM.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void DImageComboEvents_OLEStartDragEventHandler(
        [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref MSComctlLib.DataObject Data, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int AllowedEffects);
    
    /// <summary>
    /// The three values are contiguous from 0 and are passed as plain integers across COM, so
    /// renumbering them would change what native code receives.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("D8898464-742F-11CF-8AEA-00AA00C00905")]
    public enum DragOverConstants
    {
        
        ccEnter = 0,
        
        ccLeave = 1,
        
        ccOver = 2,
    }
    
    /// <summary>
    /// Values are explicit and not in ascending order. Lookups and comparisons go by value, so
    /// members can be reordered safely, but any value must match what the native control reports.
    /// Every value is distinct: casting a returned error number back to this enum gives exactly one
    /// name or an unnamed value.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("76B523C5-8579-11D1-B16A-00C0F0283628")]
    public enum ErrorConstants
    {
        
        ccInvalidProcedureCall = 5,
        
        ccOutOfMemory = 7,
        
        ccTypeMismatch = 13,
        
        ccObjectVariableNotSet = 91,
        
        ccInvalidPropertyValue = 380,
        
        ccSetNotSupportedAtRuntime = 382,
        
        ccSetNotSupported = 383,
        
        ccSetNotPermitted = 387,
        
        ccGetNotSupported = 394,
        
        /// <summary>
        /// This value, 481, comes before 425 and 461 in declaration order. Only the explicit value
        /// matters.
        /// </summary>
        ccInvalidPicture = 481,
        
        ccInvalidObjectUse = 425,
        
        ccWrongClipboardFormat = 461,
        
        ccDataObjectLocked = 672,
        
        ccExpectedAnArgument = 673,
        
        ccRecursiveOleDrag = 674,
        
        ccFormatNotByteArray = 675,
        
        ccDataNotSetForFormat = 676,
        
        /// <summary>
        /// Values from here on fall in the 35600 to 35700 band, apart from the final 680. The small
        /// values above stay below 700.
        /// </summary>
        ccIndexOutOfBounds = 35600,
        
        ccElemNotFound = 35601,
        
        ccNonUniqueKey = 35602,
        
        ccInvalidKey = 35603,
        
        ccElemNotPartOfCollection = 35605,
        
        ccCollectionChangedDuringEnum = 35606,
        
        /// <summary>
        /// The value 35614 sits between 35606 and 35607 in source order, and 35604 appears further
        /// down. Keep it in mind when scanning for a free number: do not assume the list is sorted.
        /// </summary>
        ccWouldIntroduceCycle = 35614,
        
        ccMissingRequiredArg = 35607,
        
        ccBadObjectReference = 35610,
        
        ccCircularReference = 35700,
        
        ccCol1MustBeLeftAligned = 35604,
        
        ccReadOnlyIfHasImages = 35611,
        
        ccImageListMustBeInitialized = 35613,
        
        ccNotSameSize = 35615,
        
        ccImageListLocked = 35617,
        
        ccMaxPanelsExceeded = 35616,
        
        ccMaxButtonsExceeded = 35619,
        
        /// <summary>
        /// The value 680 closes the list even though it belongs with the small values near the top.
        /// </summary>
        ccInvalidSafeModeProcCall = 680,
    }
    
    /// <summary>
    /// DefaultMember names the member that reflection-based late binding invokes when no member
    /// name is given. Only the Tag setter is declared here, so other button members must be reached
    /// through another declared type.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(((short)(4288)))]
    [System.Runtime.InteropServices.GuidAttribute("66833FE9-8583-11D1-B16A-00C0F0283628")]
    [System.Reflection.DefaultMemberAttribute("_ObjectDefault")]
    public interface IButton
    {
        /// <summary>
        /// DispId 1 is the number IDispatch callers use to find this setter, so it must match the
        /// type library. The tag travels as a VARIANT, so any value COM can represent in a VARIANT
        /// can be passed.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        void let_Tag([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object pvTag);
    }
    
    /// <summary>
    /// A menu collection follows the same Item, Remove, Clear, Add and enumerator pattern as
    /// IButtons. Inheriting IEnumerable lets C# foreach walk it through the DispId -4 member.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(((short)(4288)))]
    [System.Runtime.InteropServices.GuidAttribute("66833FEB-8583-11D1-B16A-00C0F0283628")]
    public interface IButtonMenus : System.Collections.IEnumerable
    {
        /// <summary>
        /// Index is a VARIANT passed by reference, so C# callers must pass a variable, not a
        /// literal. The native collection decides how to interpret the value's type.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        MSComctlLib.ButtonMenu get_Item([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index);
        
        /// <summary>
        /// It shares DispId 2 with get_Item, so over IDispatch both are the read and write forms of
        /// one Item property.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        void set_Item(
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] MSComctlLib.ButtonMenu ppButtonMenu);
        
        /// <summary>
        /// Like get_Item, it takes the index as a by-reference VARIANT, so any value accepted there
        /// can be handed to Remove.
        /// </summary>
        [System.Runtime.InteropServices.DispId(3)]
        void Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index);
        
        [System.Runtime.InteropServices.DispId(4)]
        void Clear();
        
        /// <summary>
        /// All three arguments are optional VARIANTs passed by reference. To omit one from C#,
        /// store System.Type.Missing in a local and pass that local with ref.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        MSComctlLib.ButtonMenu Add(
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Key, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Text);
        
        /// <summary>
        /// DispId -4 is the standard COM enumerator member. The custom marshaler turns the native
        /// IEnumVARIANT into a System.Collections.IEnumerator, and the new modifier makes this
        /// declaration replace the IEnumerable one so foreach goes through COM.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-4)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Custo" +
            "mMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        new System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// A button collection. Its Item property again uses DispId 2 for both get and set, and
    /// enumeration goes through the hidden DispId -4 member.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(((short)(4288)))]
    [System.Runtime.InteropServices.GuidAttribute("66833FE7-8583-11D1-B16A-00C0F0283628")]
    public interface IButtons : System.Collections.IEnumerable
    {
        /// <summary>
        /// The returned Button is an interface pointer wrapped by the runtime; the index is a
        /// by-reference VARIANT, as elsewhere in these collections.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        MSComctlLib.Button get_Item([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index);
        
        [System.Runtime.InteropServices.DispId(2)]
        void set_Item(
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] MSComctlLib.Button ppButton);
        
        [System.Runtime.InteropServices.DispId(3)]
        void Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index);
        
        [System.Runtime.InteropServices.DispId(4)]
        void Clear();
        
        /// <summary>
        /// Five optional by-reference VARIANTs: each argument left out must be a local holding
        /// System.Type.Missing. The order Index, Key, Caption, Style, Image is positional, so
        /// arguments must follow it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        MSComctlLib.Button Add(
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Key, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Caption, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Style, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Image);
        
        /// <summary>
        /// Same enumerator bridge as IButtonMenus: the custom marshaler adapts IEnumVARIANT so
        /// foreach over this collection works.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-4)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Custo" +
            "mMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        new System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// DefaultMember points late-bound default calls at the member named Default. This interface
    /// declares only the Tag setter.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(((short)(4304)))]
    [System.Runtime.InteropServices.GuidAttribute("BDD1F051-858B-11D1-B16A-00C0F0283628")]
    [System.Reflection.DefaultMemberAttribute("Default")]
    public interface IColumnHeader
    {
        /// <summary>
        /// The Tag setter here uses DispId 6, not 1 as on IButton. Each interface's DispIds are
        /// independent and must match its own type library entry.
        /// </summary>
        [System.Runtime.InteropServices.DispId(6)]
        void let_Tag([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object pvTag);
    }
    
    /// <summary>
    /// DispIds here are numbered differently from the button collections (Item is 4, not 2), so
    /// values must never be copied between interfaces.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(((short)(4304)))]
    [System.Runtime.InteropServices.GuidAttribute("BDD1F050-858B-11D1-B16A-00C0F0283628")]
    public interface IColumnHeaders : System.Collections.IEnumerable
    {
        /// <summary>
        /// FHidden keeps this member out of object browsers, but it stays callable. It takes the
        /// first five Add parameters, without Icon, and has its own DispId 2.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        MSComctlLib.ColumnHeader Add_PreVB98(
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Key, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Text, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Width, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Alignment);

        [System.Runtime.InteropServices.DispId(3)]
        void Clear();
        
        /// <summary>
        /// Only a getter is declared for Item here, so this collection exposes no indexed
        /// replacement through this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispId(4)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        MSComctlLib.ColumnHeader get_Item([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index);
        
        [System.Runtime.InteropServices.DispId(5)]
        void Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index);
        
        /// <summary>
        /// Unlike the other collections, this enumerator carries no FHidden flag, but it marshals
        /// the same way into a managed IEnumerator.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-4)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Custo" +
            "mMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        new System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// It has six optional by-reference VARIANTs in the fixed order Index, Key, Text, Width,
        /// Alignment, Icon. Omitted ones need a local set to System.Type.Missing.
        /// </summary>
        [System.Runtime.InteropServices.DispId(6)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        MSComctlLib.ColumnHeader Add(
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Key, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Text, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Width, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Alignment, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Icon);
    }
    
    /// <summary>
    /// Late-bound default calls resolve to the member named _ObjectDefault, as on IButton.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(((short)(4304)))]
    [System.Runtime.InteropServices.GuidAttribute("DD9DA660-8594-11D1-B16A-00C0F0283628")]
    [System.Reflection.DefaultMemberAttribute("_ObjectDefault")]
    public interface IComboItem
    {
        /// <summary>
        /// DispId 21 is what IDispatch callers use for this setter. The tag is marshaled as a
        /// VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispId(21)]
        void let_Tag([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object pvTag);
    }
    
    /// <summary>
    /// A combo item collection. Its DispIds (25, 26, 28, 29) differ from the other collections, so
    /// each must be kept as declared.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(((short)(4304)))]
    [System.Runtime.InteropServices.GuidAttribute("DD9DA662-8594-11D1-B16A-00C0F0283628")]
    public interface IComboItems : System.Collections.IEnumerable
    {
        /// <summary>
        /// FNonBrowsable hides Item from property browsers, and getter and setter share DispId 28.
        /// </summary>
        [System.Runtime.InteropServices.DispId(28)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FNonBrowsable)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        MSComctlLib.ComboItem get_Item([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index);
        
        /// <summary>
        /// Unlike get_Item, the new item goes in as an interface pointer, not a VARIANT. Only the
        /// index is a by-reference VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispId(28)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FNonBrowsable)]
        void set_Item([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] MSComctlLib.ComboItem ppComboItem);
        
        /// <summary>
        /// Six optional by-reference VARIANTs in the order Index, Key, Text, Image, SelImage,
        /// Indentation. Pass locals holding System.Type.Missing for any left out.
        /// </summary>
        [System.Runtime.InteropServices.DispId(25)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        MSComctlLib.ComboItem Add(
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Key, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Text, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Image, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object SelImage, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Indentation);
        
        [System.Runtime.InteropServices.DispId(26)]
        void Clear();
        
        [System.Runtime.InteropServices.DispId(29)]
        void Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Index);
        
        /// <summary>
        /// The hidden DispId -4 member is adapted by the custom marshaler, which lets foreach
        /// enumerate combo items.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-4)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Custo" +
            "mMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        new System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Only enumeration is declared, so managed code can walk the controls with foreach but cannot
    /// index or change them through this interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(((short)(4304)))]
    [System.Runtime.InteropServices.GuidAttribute("C8A3DC00-8593-11D1-B16A-00C0F0283628")]
    public interface IControls : System.Collections.IEnumerable
    {
        [System.Runtime.InteropServices.DispId(-4)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Custo" +
            "mMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        new System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// An image entry: a Tag setter, drawing onto a device context, and icon extraction. No
    /// DefaultMember is declared, unlike IButton and IComboItem.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(((short)(4304)))]
    [System.Runtime.InteropServices.GuidAttribute("2C247F26-8591-11D1-B16A-00C0F0283628")]
    public interface IImage
    {
        [System.Runtime.InteropServices.DispId(6)]
        void let_Tag([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object pvTag);
        
        /// <summary>
        /// hDC is a 32-bit integer, as the OLE_HANDLE alias declares. x, y and Style are optional
        /// by-reference VARIANTs, so omitted ones need a local set to System.Type.Missing.
        /// </summary>
        [System.Runtime.InteropServices.DispId(4)]
        void Draw(
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.ComAliasName("stdole.OLE_HANDLE")] int hDC, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object x, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object y, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Style);
        
        /// <summary>
        /// The result comes back as an IPictureDisp interface pointer, which the runtime wraps for
        /// managed use.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.IPictureDisp")]
        stdole.IPictureDisp ExtractIcon();
    }
    
    /// <summary>
    /// As a ComImport class, its Guid is the class identifier, and creating it with new asks COM to
    /// create that native object. ClassInterface None means no extra class interface is produced;
    /// callers use the two listed interfaces.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.Guid("2334D2B2-713E-11CF-8AE5-00AA00C00905")]
    public class DataObjectClass : MSComctlLib.IVBDataObject, MSComctlLib.DataObject
    {
        
        /// <summary>
        /// InternalCall with extern means there is no managed body: the runtime routes each call to
        /// the native object through its interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1)]
        public virtual extern void Clear();
        
        /// <summary>
        /// sFormat is a 16-bit format number, and the data comes back as a VARIANT unwrapped into a
        /// managed object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetData([System.Runtime.InteropServices.In] short sFormat);
        
        /// <summary>
        /// It reports through a bool whether the object holds data for the given 16-bit format.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3)]
        public virtual extern bool GetFormat([System.Runtime.InteropServices.In] short sFormat);
        
        /// <summary>
        /// Both parameters are optional VARIANTs passed by value, so C# callers can pass
        /// System.Type.Missing directly for either without a local.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(4)]
        public virtual extern void SetData(
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vValue, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vFormat);
    }
    
    /// <summary>
    /// A file-name list held by a data object. It can be enumerated with foreach through the
    /// marshaled DispId -4 member, and changed through Add, Remove and Clear.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.Guid("2334D2B4-713E-11CF-8AE5-00AA00C00905")]
    public class DataObjectFilesClass : MSComctlLib.IVBDataObjectFiles, MSComctlLib.DataObjectFiles, System.Collections.IEnumerable
    {
        
        /// <summary>
        /// The file name is marshaled as a BSTR. vIndex is an optional by-value VARIANT, so
        /// System.Type.Missing can be passed directly to leave the position unspecified.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2)]
        public virtual extern void Add(
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrFilename, 
                    [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Optional, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vIndex);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3)]
        public virtual extern void Clear();

        /// <summary>
        /// vIndex is passed by value here, unlike the by-reference indexes in the collection
        /// interfaces above.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(4)]
        public virtual extern void Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vIndex);
        
        /// <summary>
        /// The runtime calls the native enumerator and the custom marshaler wraps its IEnumVARIANT
        /// as a managed IEnumerator, so foreach over file names works.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-4)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Custo" +
            "mMarshalers, Version=1.0.3300.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
}
