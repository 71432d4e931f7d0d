/*
 * Event sink exposing no class interface, whose public m_dwCookie starts at zero.
 */
using System.Runtime.InteropServices;

namespace draleLin
{
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __dalvinexImageList_SinkHelper : __dalvinexImageList
    {
        public int m_dwCookie;

        internal __dalvinexImageList_SinkHelper()
        {
            this.m_dwCookie = 0;
        }
    }
}
