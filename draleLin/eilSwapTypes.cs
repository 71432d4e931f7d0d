/*
 * Selects copy (0) or swap (1); SwapOrCopyImage defaults to eilSwap.
 */
using System;
using System.Runtime.InteropServices;

namespace draleLin
{
    [Guid("396f7acd-a0dd-11d3-93ec-00c0dfe7442a")]
    public enum eilSwapTypes
    {
        eilCopy = 0,
        eilSwap = 1,
    }
}
