/*
 * Button style codes passed as plain ints to the COM control; members are listed out of value
 * order, so use the values, not their positions.
 */
namespace MSComctlLib
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("66833FE0-8583-11D1-B16A-00C0F0283628")]
    public enum ButtonStyleConstants
    {
        tbrButtonGroup = 2,
        tbrCheck = 1,
        tbrDefault = 0,
        tbrDropdown = 5,
        tbrPlaceholder = 4,
        tbrSeparator = 3
    }
}
