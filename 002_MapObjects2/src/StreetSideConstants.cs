/*
 * Two sides with implicit values: moLeftSide is 0 and moRightSide is 1.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace MapObjects2
{
    [Guid("9BD6A68D-CE75-11D1-AF04-204C4F4F5020")]
    public enum StreetSideConstants
    {
        moLeftSide,
        moRightSide
    }
}
