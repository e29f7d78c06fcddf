/*
 * Defines the MSForms option sets as .NET enums, most with a COM Guid attribute, so interop code
 * can pass them as plain integers. Members without an explicit value take the previous member's
 * value plus one, starting at zero. Inserting, removing or reordering such a member therefore
 * renumbers every member after it. Several enums skip numbers or start away from zero, and those
 * gaps are written out with explicit values. Nothing here holds state or runs code; each enum only
 * names integers.
 */
namespace MSForms
{
    using System.Runtime.InteropServices;

    // Named by the interop files, which use none of their values.
    public enum fmAction
    {
    }

    /// <summary>
    /// Like fmAction, this and the next few enums have no members, so default(fmAlignment) is 0 and
    /// any integer can be cast to the type without matching a named value.
    /// </summary>
    public enum fmAlignment
    {
    }

    public enum fmBackStyle
    {
    }

    public enum fmBorderStyle
    {
    }

    public enum fmButtonEffect
    {
    }

    public enum fmDisplayStyle
    {
    }

    /// <summary>
    /// Implicit numbering gives fmDragBehaviorDisabled 0 and fmDragBehaviorEnabled 1, so a zeroed
    /// field reads as disabled.
    /// </summary>
    [Guid("E25EB550-24F6-11CF-A6E2-00AA00C0098D")]
    public enum fmDragBehavior
    {
        fmDragBehaviorDisabled,
        fmDragBehaviorEnabled
    }

    [Guid("82074C80-EA51-11CE-8043-00AA006009FA")]
    public enum fmDragState
    {
        fmDragStateEnter,
        fmDragStateLeave,
        fmDragStateOver
    }

    [Guid("14D122B0-C6E7-11CE-827C-00AA004BA6AE")]
    public enum fmDropButtonStyle
    {
        fmDropButtonStylePlain,
        fmDropButtonStyleArrow,
        fmDropButtonStyleEllipsis,
        fmDropButtonStyleReduce
    }

    /// <summary>
    /// Copy is 1 and Move is 2, so CopyOrMove is 3, the same number as Copy | Move; the enum has no
    /// Flags attribute, so other combinations have no names.
    /// </summary>
    [Guid("10BB4720-F797-11CE-B9EC-00AA006B1A69")]
    public enum fmDropEffect
    {
        fmDropEffectNone,
        fmDropEffectCopy,
        fmDropEffectMove,
        fmDropEffectCopyOrMove
    }

    /// <summary>
    /// TypeLibTypeFlags.FHidden sets the hidden flag on this enum's type library entry; the
    /// underscore-prefixed member names appear on the other hidden enums here too.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), Guid("C3689F20-C231-11CE-A30C-00AA004A3D3D")]
    public enum fmEnAutoSize
    {
        _fmEnAutoSizeNone,
        _fmEnAutoSizeHorizontal,
        _fmEnAutoSizeVertical,
        _fmEnAutoSizeBoth
    }

    [Guid("6A7167F1-2432-11CF-956F-00AA004B9DFA")]
    public enum fmEnterFieldBehavior
    {
        fmEnterFieldBehaviorSelectAll,
        fmEnterFieldBehaviorRecallSelection
    }

    [Guid("4D067CD0-0D74-11CF-B474-00AA006EB734")]
    public enum fmIMEMode
    {
        fmIMEModeNoControl,
        fmIMEModeOn,
        fmIMEModeOff,
        fmIMEModeDisable,
        fmIMEModeHiragana,
        fmIMEModeKatakana,
        fmIMEModeKatakanaHalf,
        fmIMEModeAlphaFull,
        fmIMEModeAlpha,
        fmIMEModeHangulFull,
        fmIMEModeHangul,
        fmIMEModeHanziFull,
        fmIMEModeHanzi
    }

    /// <summary>
    /// _fmLayoutEffectRespond keeps its leading underscore and takes the value 2 from its position.
    /// </summary>
    [Guid("02DFD4F0-EA2B-11CE-8043-00AA006009FA")]
    public enum fmLayoutEffect
    {
        fmLayoutEffectNone,
        fmLayoutEffectInitiate,
        _fmLayoutEffectRespond
    }

    [Guid("F00164C2-B17B-11CE-A95D-00AA006CB389"), TypeLibType(TypeLibTypeFlags.FHidden)]
    public enum fmListBoxStyles
    {
        _fmListBoxStylesNone,
        _fmListBoxStylesListBox,
        _fmListBoxStylesComboBox
    }

    [Guid("F00164C1-B17B-11CE-A95D-00AA006CB389")]
    public enum fmListStyle
    {
        fmListStylePlain,
        fmListStyleOption
    }

    [Guid("8CCD0AC2-B1AD-11CE-8276-00AA004BA6AE")]
    public enum fmMatchEntry
    {
        fmMatchEntryFirstLetter,
        fmMatchEntryComplete,
        fmMatchEntryNone
    }

    /// <summary>
    /// Values run downward from zero: Off is 0, On is -1 and Inherit is -2, so default(fmMode) is
    /// fmModeOff.
    /// </summary>
    [Guid("C63BD250-BCAA-11CE-B64D-00AA004CD6D8")]
    public enum fmMode
    {
        fmModeInherit = -2,
        fmModeOn = -1,
        fmModeOff = 0
    }

    /// <summary>
    /// Default through IBeam take 0 to 3, then numbering restarts explicitly at 6, so 4 and 5 have
    /// no names. Custom jumps to 99, and a cast from 16 to 98 yields an unnamed value.
    /// </summary>
    [Guid("593104F8-16BA-101B-989C-00006B82871A")]
    public enum fmMousePointer
    {
        fmMousePointerDefault,
        fmMousePointerArrow,
        fmMousePointerCross,
        fmMousePointerIBeam,
        fmMousePointerSizeNESW = 6,
        fmMousePointerSizeNS = 7,
        fmMousePointerSizeNWSE = 8,
        fmMousePointerSizeWE = 9,
        fmMousePointerUpArrow = 10,
        fmMousePointerHourGlass = 11,
        fmMousePointerNoDrop = 12,
        fmMousePointerAppStarting = 13,
        fmMousePointerHelp = 14,
        fmMousePointerSizeAll = 15,
        fmMousePointerCustom = 99
    }

    [Guid("F00164C0-B17B-11CE-A95D-00AA006CB389")]
    public enum fmMultiSelect
    {
        fmMultiSelectSingle,
        fmMultiSelectMulti,
        fmMultiSelectExtended
    }

    /// <summary>
    /// Auto is set to -1, so Vertical follows as 0 and Horizontal as 1; default(fmOrientation) is
    /// therefore fmOrientationVertical, not Auto.
    /// </summary>
    [Guid("16E571E0-040B-11CF-8283-00AA004BA6AE")]
    public enum fmOrientation
    {
        fmOrientationAuto = -1,
        fmOrientationVertical,
        fmOrientationHorizontal
    }

    [Guid("9011F7A0-C130-11CD-9BE1-00006B82871A")]
    public enum fmPicPosition
    {
        fmPicPositionCenter,
        fmPicPositionTopLeft,
        fmPicPositionTopCenter,
        fmPicPositionTopRight,
        fmPicPositionCenterLeft,
        fmPicPositionCenterRight,
        fmPicPositionBottomLeft,
        fmPicPositionBottomCenter,
        fmPicPositionBottomRight
    }

    [Guid("3574BBE0-F520-11CE-83F6-00AA00479846")]
    public enum fmPictureAlignment
    {
        fmPictureAlignmentTopLeft,
        fmPictureAlignmentTopRight,
        fmPictureAlignmentCenter,
        fmPictureAlignmentBottomLeft,
        fmPictureAlignmentBottomRight
    }

    [Guid("317A54C2-C7B1-11CE-9AFD-00AA00600AB8")]
    public enum fmPicturePosition
    {
        fmPicturePositionLeftTop,
        fmPicturePositionLeftCenter,
        fmPicturePositionLeftBottom,
        fmPicturePositionRightTop,
        fmPicturePositionRightCenter,
        fmPicturePositionRightBottom,
        fmPicturePositionAboveLeft,
        fmPicturePositionAboveCenter,
        fmPicturePositionAboveRight,
        fmPicturePositionBelowLeft,
        fmPicturePositionBelowCenter,
        fmPicturePositionBelowRight,
        fmPicturePositionCenter
    }

    /// <summary>
    /// Clip is 0 and Stretch is 1, and Zoom is pinned to 3, leaving 2 without a name.
    /// </summary>
    [Guid("53327010-E90B-11CE-9E0B-00AA006002F3")]
    public enum fmPictureSizeMode
    {
        fmPictureSizeModeClip,
        fmPictureSizeModeStretch,
        fmPictureSizeModeZoom = 3
    }

    [TypeLibType(TypeLibTypeFlags.FHidden), Guid("C3689F20-C231-11CE-A30C-00AA004A3D3C")]
    public enum fmRepeatDirection
    {
        _fmRepeatDirectionHorizontal,
        _fmRepeatDirectionVertical
    }

    /// <summary>
    /// The underscore member sits at 7 in the sequence, so removing it would shift PropertyChange
    /// from 8, ControlRequest from 9 and FocusRequest from 10 down by one.
    /// </summary>
    [Guid("E0ABC3C0-D199-11CE-8CCE-00AA0044BB60")]
    public enum fmScrollAction
    {
        fmScrollActionNoChange,
        fmScrollActionLineUp,
        fmScrollActionLineDown,
        fmScrollActionPageUp,
        fmScrollActionPageDown,
        fmScrollActionBegin,
        fmScrollActionEnd,
        _fmScrollActionAbsoluteChange,
        fmScrollActionPropertyChange,
        fmScrollActionControlRequest,
        fmScrollActionFocusRequest
    }

    [Guid("5931055E-16BA-101B-989C-00006B82871A")]
    public enum fmScrollBars
    {
        fmScrollBarsNone,
        fmScrollBarsHorizontal,
        fmScrollBarsVertical,
        fmScrollBarsBoth
    }

    [Guid("C5D98C41-4EB2-11CE-8EA0-00AA004BA6AE")]
    public enum fmShowDropButtonWhen
    {
        fmShowDropButtonWhenNever,
        fmShowDropButtonWhenFocus,
        fmShowDropButtonWhenAlways
    }

    [Guid("A4069F24-4221-11CE-8EA0-00AA004BA6AE")]
    public enum fmShowListWhen
    {
        fmShowListWhenNever,
        fmShowListWhenButton,
        fmShowListWhenFocus,
        fmShowListWhenAlways
    }

    [Guid("317A54C1-C7B1-11CE-9AFD-00AA00600AB8")]
    public enum fmSnapPoint
    {
        fmSnapPointTopLeft,
        fmSnapPointTopCenter,
        fmSnapPointTopRight,
        fmSnapPointCenterLeft,
        fmSnapPointCenter,
        fmSnapPointCenterRight,
        fmSnapPointBottomLeft,
        fmSnapPointBottomCenter,
        fmSnapPointBottomRight
    }

    /// <summary>
    /// Flat to Etched take 0 to 3, and Bump is pinned at 6, so 4 and 5 are unnamed.
    /// </summary>
    [Guid("A7946240-EA45-11CE-8043-00AA006009FA")]
    public enum fmSpecialEffect
    {
        fmSpecialEffectFlat,
        fmSpecialEffectRaised,
        fmSpecialEffectSunken,
        fmSpecialEffectEtched,
        fmSpecialEffectBump = 6
    }

    /// <summary>
    /// Only two styles exist, at 0 and 2; the explicit value keeps DropDownList from becoming 1.
    /// </summary>
    [Guid("9C37F9D0-FDE5-11CE-9560-00AA004B9DFA")]
    public enum fmStyle
    {
        fmStyleDropDownCombo,
        fmStyleDropDownList = 2
    }

    [Guid("EBC7FDE1-6899-11CE-80C0-00AA00611080")]
    public enum fmTabOrientation
    {
        fmTabOrientationTop,
        fmTabOrientationBottom,
        fmTabOrientationLeft,
        fmTabOrientationRight
    }

    [Guid("EBC7FDE3-6899-11CE-80C0-00AA00611080")]
    public enum fmTabStyle
    {
        fmTabStyleTabs,
        fmTabStyleButtons,
        fmTabStyleNone
    }

    /// <summary>
    /// Left is pinned at 1, giving Center 2 and Right 3, so default(fmTextAlign) is 0 and matches
    /// no named member.
    /// </summary>
    [Guid("66BAAC90-7C2A-11CE-B783-00AA004BA6AE")]
    public enum fmTextAlign
    {
        fmTextAlignLeft = 1,
        fmTextAlignCenter,
        fmTextAlignRight
    }

    [Guid("0EE49F40-E956-11CE-8141-00AA00611080")]
    public enum fmTransitionEffect
    {
        fmTransitionEffectNone,
        fmTransitionEffectCoverUp,
        fmTransitionEffectCoverRightUp,
        fmTransitionEffectCoverRight,
        fmTransitionEffectCoverRightDown,
        fmTransitionEffectCoverDown,
        fmTransitionEffectCoverLeftDown,
        fmTransitionEffectCoverLeft,
        fmTransitionEffectCoverLeftUp,
        fmTransitionEffectPushUp,
        fmTransitionEffectPushRight,
        fmTransitionEffectPushDown,
        fmTransitionEffectPushLeft
    }

    [Guid("D625CA10-CC59-11CE-B653-00AA004CD6D8")]
    public enum fmVerticalScrollBarSide
    {
        fmVerticalScrollBarSideRight,
        fmVerticalScrollBarSideLeft
    }

    /// <summary>
    /// Front is 0 and Back is 1, so a zero-initialised fmZOrder reads as fmZOrderFront.
    /// </summary>
    [Guid("14C73C30-1612-11CE-9E98-00AA00574A4F")]
    public enum fmZOrder
    {
        fmZOrderFront,
        fmZOrderBack
    }
}
