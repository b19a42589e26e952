/*
 * Lists spatial search methods with implicit values counted from zero in declaration order, so
 * moExtentOverlap is 0 and moIdentical is 14. Inserting or reordering members changes the numbers
 * sent over COM.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace MapObjects2
{
    [Guid("9BD6A646-CE75-11D1-AF04-204C4F4F5020")]
    public enum SearchMethodConstants
    {
        moExtentOverlap,
        moCommonPoint,
        moLineCross,
        moCommonLine,
        moCommonPointOrLineCross,
        moEdgeTouchOrAreaIntersect,
        moAreaIntersect,
        moAreaIntersectNoEdgeTouch,
        moContainedBy,
        moContaining,
        moContainedByNoEdgeTouch,
        moContainingNoEdgeTouch,
        moPointInPolygon,
        moCentroidInPolygon,
        moIdentical
    }
}
