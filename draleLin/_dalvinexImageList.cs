/*
 * Declares a hidden dual COM interface for a keyed image list, reached through either vtable or
 * IDispatch calls by each member's fixed DispId. Keys travel as VARIANTs marshaled from object,
 * and colours as OLE_COLOR uints.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using stdole;
namespace draleLin
{
    /// <summary>
    /// ComImport with this Guid binds the interface to the COM interface of that IID. FDual and
    /// FDispatchable allow early- and late-bound calls, FNonExtensible fixes the member set, and
    /// FHidden keeps it out of browsers.
    /// </summary>
    [ComImport]
    [Guid("396f7ac8-a0dd-11d3-93ec-00c0dfe7442a")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _dalvinexImageList
    {
        /// <summary>
        /// eSwap defaults to eilSwap (1) when omitted; passing eilCopy (0) selects copying instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809355)]
        void SwapOrCopyImage([In, MarshalAs(UnmanagedType.Struct)] object vKeySrc, [In, MarshalAs(UnmanagedType.Struct)] object vKeyDst, [In] eilSwapTypes eSwap = eilSwapTypes.eilSwap);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809356)]
        bool Create();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809357)]
        void Destroy();
        /// <summary>
        /// The three flags are VARIANTs defaulting to false rather than bools, so they can be
        /// omitted. The coordinates are shorts, limited to -32768..32767, and hExternalIml defaults
        /// to 0.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809358)]
        void DrawImage([In, MarshalAs(UnmanagedType.Struct)] object vKey, [In] int hdc, [In] short xPixels, [In] short yPixels, [In, Optional, DefaultParameterValue(false), MarshalAs(UnmanagedType.Struct)] object bSelected, [In, Optional, DefaultParameterValue(false), MarshalAs(UnmanagedType.Struct)] object bCut, [In, Optional, DefaultParameterValue(false), MarshalAs(UnmanagedType.Struct)] object bDisabled, [In, ComAliasName("stdole.OLE_COLOR")] uint oCutDitherColour = 2147483653u, [In] int hExternalIml = 0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809359)]
        void RemoveImage([In, MarshalAs(UnmanagedType.Struct)] object vKey);
        /// <summary>
        /// get_ItemKey and set_ItemKey share DispId 1745027076, so COM treats them as the getter
        /// and setter of one property indexed by iIndex.
        /// </summary>
        [DispId(1745027076)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_ItemKey([In] int iIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1745027076)]
        void set_ItemKey([In] int iIndex, [MarshalAs(UnmanagedType.Struct), In] object p1);
        [DispId(1745027075)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool get_KeyExists([In, MarshalAs(UnmanagedType.BStr)] string sKey);
        [DispId(1745027074)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPicture get_ItemPicture([In, MarshalAs(UnmanagedType.Struct)] object vKey);
        [DispId(1745027073)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int get_ItemCopyOfIcon([In, MarshalAs(UnmanagedType.Struct)] object vKey);
        [DispId(1610809360)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Clear();
        /// <summary>
        /// Optional parameters without a declared default still take values when omitted from C#:
        /// lBackColor becomes 0, and object keys arrive as Type.Missing, marshaled as an omitted
        /// VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809361)]
        int AddFromFile([In, MarshalAs(UnmanagedType.BStr)] string sFileName, [In] ImageTypes iType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vKey, [In, Optional, DefaultParameterValue(false)] bool bMapSysColors, [Optional, ComAliasName("stdole.OLE_COLOR"), In] uint lBackColor, [Optional, MarshalAs(UnmanagedType.Struct), In] object vKeyAfter);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809362)]
        int AddFromResourceID([In] int lID, [In] int hInst, [In] ImageTypes iType, [Optional, MarshalAs(UnmanagedType.Struct), In] object vKey, [Optional, DefaultParameterValue(false), In] bool bMapSysColors, [In, Optional, ComAliasName("stdole.OLE_COLOR")] uint lBackColor, [Optional, MarshalAs(UnmanagedType.Struct), In] object vKeyAfter);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809363)]
        bool AddFromHandle([In] int hImage, [In] ImageTypes iType, [MarshalAs(UnmanagedType.Struct), Optional, In] object vKey, [ComAliasName("stdole.OLE_COLOR"), In, Optional] uint lBackColor, [Optional, MarshalAs(UnmanagedType.Struct), In] object vKeyAfter);
        /// <summary>
        /// pic is passed by ref as IDispatch, so the callee can return a different object through
        /// it. The offsets default to 0,0 and lBackColor to uint.MaxValue.
        /// </summary>
        [DispId(1610809364)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int AddFromPictureBox([In] int hdc, [In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object pic, [Optional, MarshalAs(UnmanagedType.Struct), In] object vKey, [In] int LeftPixels = 0, [In] int TopPixels = 0, [ComAliasName("stdole.OLE_COLOR"), In] uint lBackColor = uint.MaxValue);
        /// <summary>
        /// Both keys may be omitted. oBackColor defaults to 2147483663, and the result is an
        /// IPicture interface.
        /// </summary>
        [DispId(1745027072)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IPicture get_ImagePictureStrip([Optional, MarshalAs(UnmanagedType.Struct), In] object vStartKey, [MarshalAs(UnmanagedType.Struct), Optional, In] object vEndKey, [In, ComAliasName("stdole.OLE_COLOR")] uint oBackColor = 2147483663u);
        /// <summary>
        /// Both file methods take one path marshaled as a BSTR and return a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809367)]
        bool SaveToFile([MarshalAs(UnmanagedType.BStr), In] string sFile);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809368)]
        bool LoadFromFile([In, MarshalAs(UnmanagedType.BStr)] string sFile);
    }
}
