/*
 * Image kinds passed to the Add methods: bitmap 0, icon 1, cursor 2.
 */
using System;
using System.Runtime.InteropServices;

namespace draleLin
{
    [Guid("396f7acb-a0dd-11d3-93ec-00c0dfe7442a")]
    public enum ImageTypes
    {
        IMAGE_BITMAP = 0,
        IMAGE_ICON = 1,
        IMAGE_CURSOR = 2,
    }
}
