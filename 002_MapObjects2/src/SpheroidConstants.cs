/*
 * Maps each spheroid name to an explicit integer code passed unchanged across COM. The codes are
 * not in declaration order and fall into separate numeric blocks, so no value follows from a
 * member's position. Each code must be kept exactly as written.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace MapObjects2
{
    [Guid("9B0F9E61-DDCF-11D1-AF16-006097DA3688")]
    public enum SpheroidConstants
    {
        /// <summary>
        /// Declaration order does not follow the numbers. moSpheroid_ATS1977 is 7041 yet sits
        /// third, and moSpheroid_Clarke1880 at 7034 comes before the 7010 to 7014 group.
        /// </summary>
        moSpheroid_Airy1830 = 7001,
        moSpheroid_ModifiedAiry = 7002,
        moSpheroid_ATS1977 = 7041,
        moSpheroid_Australian = 7003,
        moSpheroid_Bessel1841 = 7004,
        moSpheroid_ModifiedBessel = 7005,
        moSpheroid_BesselNamibia = 7006,
        moSpheroid_Clarke1858 = 7007,
        moSpheroid_Clarke1866 = 7008,
        moSpheroid_Clarke1866Michigan = 7009,
        moSpheroid_Clarke1880 = 7034,
        moSpheroid_Clarke1880Arc = 7013,
        moSpheroid_Clarke1880Benoit = 7010,
        moSpheroid_Clarke1880IGN = 7011,
        moSpheroid_Clarke1880RGS = 7012,
        moSpheroid_Clarke1880SGA = 7014,
        moSpheroid_Everest1830 = 7015,
        moSpheroid_Everest1967 = 7016,
        moSpheroid_Everest1975 = 7017,
        moSpheroid_ModifiedEverest = 7018,
        moSpheroid_GEM10C = 7031,
        moSpheroid_GRS1967 = 7036,
        moSpheroid_GRS1980 = 7019,
        moSpheroid_Helmert1906 = 7020,
        moSpheroid_Indonesian = 7021,
        moSpheroid_International1924 = 7022,
        moSpheroid_International1967 = 7023,
        moSpheroid_Krasovsky1940 = 7024,
        moSpheroid_NWL9D = 7025,
        moSpheroid_OSU1986F = 7032,
        moSpheroid_OSU1991A = 7033,
        moSpheroid_Plessis1817 = 7027,
        moSpheroid_AuthalicSphere = 7035,
        moSpheroid_Struve1860 = 7028,
        moSpheroid_WarOffice = 7029,
        /// <summary>
        /// moSpheroid_WGS1972 is 107026 and moSpheroid_NWL10D is 7026, so the two are distinct
        /// values and a switch on the code can tell them apart.
        /// </summary>
        moSpheroid_WGS1972 = 107026,
        moSpheroid_WGS1984 = 7030,
        moSpheroid_NWL10D = 7026,
        /// <summary>
        /// The codes from here form a 40001 to 40008 block. Across the whole enum no two members
        /// share a value.
        /// </summary>
        moSpheroid_WGS1966 = 40001,
        moSpheroid_Fischer1960 = 40002,
        moSpheroid_Fischer1968 = 40003,
        moSpheroid_ModifiedFischer = 40004,
        moSpheroid_Hough1960 = 40005,
        moSpheroid_ModifiedEverest1969 = 40006,
        moSpheroid_Walbeck = 40007,
        moSpheroid_AuthoalicSphereArcInfo = 40008
    }
}
