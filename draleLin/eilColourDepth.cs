/*
 * Colour depth choices whose values equal each member name's bit count, except ILC_COLOR at zero.
 */
using System;
using System.Runtime.InteropServices;

namespace draleLin
{
    [Guid("396f7acc-a0dd-11d3-93ec-00c0dfe7442a")]
    public enum eilColourDepth
    {
        ILC_COLOR = 0,
        ILC_COLOR4 = 4,
        ILC_COLOR8 = 8,
        ILC_COLOR16 = 16,
        ILC_COLOR24 = 24,
        ILC_COLOR32 = 32,
    }
}
