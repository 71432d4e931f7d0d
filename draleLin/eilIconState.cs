/*
 * Two icon states: Normal as zero, Disabled as one.
 */
using System;
using System.Runtime.InteropServices;

namespace draleLin
{
    [Guid("396f7aca-a0dd-11d3-93ec-00c0dfe7442a")]
    public enum eilIconState
    {
        Normal = 0,
        Disabled = 1,
    }
}
