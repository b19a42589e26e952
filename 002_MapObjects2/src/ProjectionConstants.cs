/*
 * Maps each projection name to a fixed integer code that crosses the COM boundary as a plain int.
 * The codes run contiguously from 43001 to 43032 in declaration order. Each one is written
 * explicitly, so reordering members is harmless, but changing a number changes what the COM side
 * receives.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace MapObjects2
{
    /// <summary>
    /// The Guid gives the enum its identity in the type library. The integer codes, not the member
    /// names, are what callers such as StringsClass.PopulateWithParameters pass on.
    /// </summary>
    [Guid("9B0F9E64-DDCF-11D1-AF16-006097DA3688")]
    public enum ProjectionConstants
    {
        moProjection_PlateCarree = 43001,
        moProjection_EquidistantCylindrical = 43002,
        moProjection_MillerCylindrical = 43003,
        moProjection_Mercator = 43004,
        moProjection_GaussKruger = 43005,
        moProjection_TransverseMercator = 43006,
        moProjection_Albers = 43007,
        moProjection_Sinusoidal = 43008,
        moProjection_Mollweide = 43009,
        moProjection_EckertVI = 43010,
        moProjection_EckertV = 43011,
        moProjection_EckertIV = 43012,
        moProjection_EckertIII = 43013,
        moProjection_EckertII = 43014,
        moProjection_EckertI = 43015,
        moProjection_GallStereographic = 43016,
        moProjection_Behrmann = 43017,
        moProjection_WinkelI = 43018,
        moProjection_WinkelII = 43019,
        moProjection_LambertConformalConic = 43020,
        moProjection_Polyconic = 43021,
        moProjection_QuarticAuthalic = 43022,
        moProjection_Loximuthal = 43023,
        moProjection_Bonne = 43024,
        moProjection_Hotine = 43025,
        moProjection_Stereographic = 43026,
        moProjection_EquidistantConic = 43027,
        moProjection_Cassini = 43028,
        moProjection_VanDerGrintenI = 43029,
        moProjection_Robinson = 43030,
        moProjection_TwoPointEquidistant = 43031,
        moProjection_AzimuthalEquidistant = 43032
    }
}
