/*
 * Clipboard format codes sent as ints to the COM control; the values are not contiguous and
 * ccCFRTF is negative, so they fit neither range checks nor array indexes.
 */
namespace MSComctlLib
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("D8898462-742F-11CF-8AEA-00AA00C00905")]
    public enum ClipBoardConstants
    {
        ccCFBitmap = 2,
        ccCFDIB = 8,
        ccCFEMetafile = 14,
        ccCFFiles = 15,
        ccCFMetafile = 3,
        ccCFPalette = 9,
        ccCFRTF = -16639,
        ccCFText = 1
    }
}
