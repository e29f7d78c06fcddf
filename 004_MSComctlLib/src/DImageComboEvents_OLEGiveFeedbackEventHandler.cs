/*
 * Feedback handler; Effect and DefaultCursors are both returned to the caller.
 */
namespace MSComctlLib
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void DImageComboEvents_OLEGiveFeedbackEventHandler([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
}
