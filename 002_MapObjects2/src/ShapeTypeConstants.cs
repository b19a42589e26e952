/*
 * Numbers shape kinds from 21 upward. moShapeTypeMultipoint, moShapeTypeRectangle and
 * moShapeTypeEllipse get 24, 25 and 26 by implicit increment.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace MapObjects2
{
    [Guid("B027CAB1-6908-11D2-AF98-006097DA3688")]
    public enum ShapeTypeConstants
    {
        moShapeTypePoint = 21,
        moShapeTypeLine = 22,
        moShapeTypePolygon = 23,
        moShapeTypeMultipoint,
        moShapeTypeRectangle,
        moShapeTypeEllipse
    }
}
