/*
 * Lists the prime meridians as fixed integer codes read by the native library, so renaming a
 * member is safe but changing any value breaks the match.
 */
namespace MapObjects2
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("9B0F9E63-DDCF-11D1-AF16-006097DA3688")]
    public enum PrimeMeridianConstants
    {
        moPrimeM_Bern = 0x22cb,
        moPrimeM_Bogota = 0x22c8,
        moPrimeM_Brussels = 0x22ce,
        moPrimeM_Ferro = 0x22cd,
        moPrimeM_Greenwich = 0x22c5,
        moPrimeM_Jakarta = 0x22cc,
        moPrimeM_Lisbon = 0x22c6,
        moPrimeM_Madrid = 0x22c9,
        moPrimeM_Paris = 0x22c7,
        moPrimeM_Rome = 0x22ca,
        moPrimeM_Stockholm = 0x22cf,
        moPrimeM_Athens = 0x22d0
    }
}
