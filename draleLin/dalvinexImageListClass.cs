/*
 * Declares the COM class behind the image list. Every method is an extern virtual marked
 * InternalCall, so the runtime forwards each call to the COM object and runs no managed body. The
 * class implements _dalvinexImageList with matching DispIds, marshaling and defaults. It also
 * implements the event interface that __dalvinexImageList_EventProvider implements.
 * ComSourceInterfaces names __dalvinexImageList as the interface the object raises events on.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using stdole;

namespace draleLin
{
    /// <summary>
    /// The source-interface string is a null-separated list ending in a double null, here holding
    /// one name. ClassInterface value 0 is ClassInterfaceType.None, so no class interface is
    /// generated. FControl marks the class as a control in the type library.
    /// </summary>
    [ComSourceInterfaces("draleLin.__dalvinexImageList\0\0")]
    [ClassInterface((short) 0)]
    [ComImport]
    [Guid("396F7AC9-A0DD-11D3-93EC-00C0DFE7442A")]
    [TypeLibType(TypeLibTypeFlags.FControl)]
    public class dalvinexImageListClass : _dalvinexImageList, dalvinexImageList, __dalvinexImageList_Event
    {
        /// <summary>
        /// Each DispId and default value here matches the _dalvinexImageList member of the same
        /// name. Keep both declarations in step when editing either one.
        /// </summary>
        [DispId(1610809355)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SwapOrCopyImage([In, MarshalAs(UnmanagedType.Struct)] object vKeySrc, [In, MarshalAs(UnmanagedType.Struct)] object vKeyDst, [In] eilSwapTypes eSwap = eilSwapTypes.eilSwap);
        [DispId(1610809356)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool Create();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809357)]
        public virtual extern void Destroy();
        /// <summary>
        /// Omitted flag arguments arrive as VARIANTs holding false. oCutDitherColour defaults to
        /// 2147483653 and hExternalIml to 0, the same values the interface declares.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809358)]
        public virtual extern void DrawImage([In, MarshalAs(UnmanagedType.Struct)] object vKey, [In] int hdc, [In] short xPixels, [In] short yPixels, [In, Optional, DefaultParameterValue(false), MarshalAs(UnmanagedType.Struct)] object bSelected, [Optional, DefaultParameterValue(false), MarshalAs(UnmanagedType.Struct), In] object bCut, [Optional, DefaultParameterValue(false), In, MarshalAs(UnmanagedType.Struct)] object bDisabled, [In, ComAliasName("stdole.OLE_COLOR")] uint oCutDitherColour = 2147483653u, [In] int hExternalIml = 0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809359)]
        public virtual extern void RemoveImage([MarshalAs(UnmanagedType.Struct), In] object vKey);
        /// <summary>
        /// This getter shares DispId 1745027076 with set_ItemKey below, making them the two halves
        /// of one indexed property.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1745027076)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object get_ItemKey([In] int iIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1745027076)]
        public virtual extern void set_ItemKey([In] int iIndex, [MarshalAs(UnmanagedType.Struct), In] object p1);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027075)]
        public virtual extern bool get_KeyExists([In, MarshalAs(UnmanagedType.BStr)] string sKey);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027074)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IPicture get_ItemPicture([MarshalAs(UnmanagedType.Struct), In] object vKey);
        [DispId(1745027073)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int get_ItemCopyOfIcon([In, MarshalAs(UnmanagedType.Struct)] object vKey);
        [DispId(1610809360)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Clear();
        /// <summary>
        /// Here too an omitted lBackColor becomes 0 and omitted keys become Type.Missing, since no
        /// default is declared.
        /// </summary>
        [DispId(1610809361)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AddFromFile([In, MarshalAs(UnmanagedType.BStr)] string sFileName, [In] ImageTypes iType, [Optional, MarshalAs(UnmanagedType.Struct), In] object vKey, [In, DefaultParameterValue(false), Optional] bool bMapSysColors, [In, ComAliasName("stdole.OLE_COLOR"), Optional] uint lBackColor, [Optional, MarshalAs(UnmanagedType.Struct), In] object vKeyAfter);
        [DispId(1610809362)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int AddFromResourceID([In] int lID, [In] int hInst, [In] ImageTypes iType, [Optional, MarshalAs(UnmanagedType.Struct), In] object vKey, [DefaultParameterValue(false), In, Optional] bool bMapSysColors, [Optional, ComAliasName("stdole.OLE_COLOR"), In] uint lBackColor, [MarshalAs(UnmanagedType.Struct), Optional, In] object vKeyAfter);
        /// <summary>
        /// AddFromHandle takes the image as a 32-bit int handle plus its ImageTypes kind and
        /// returns a bool rather than an int.
        /// </summary>
        [DispId(1610809363)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool AddFromHandle([In] int hImage, [In] ImageTypes iType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vKey, [ComAliasName("stdole.OLE_COLOR"), Optional, In] uint lBackColor, [In, Optional, MarshalAs(UnmanagedType.Struct)] object vKeyAfter);
        /// <summary>
        /// 4294967295u equals uint.MaxValue, the default the interface gives lBackColor, so both
        /// declarations agree.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1610809364)]
        public virtual extern int AddFromPictureBox([In] int hdc, [In, MarshalAs(UnmanagedType.IDispatch), Out] ref object pic, [MarshalAs(UnmanagedType.Struct), In, Optional] object vKey, [In] int LeftPixels = 0, [In] int TopPixels = 0, [In, ComAliasName("stdole.OLE_COLOR")] uint lBackColor = 4294967295u);
        /// <summary>
        /// The default oBackColor of 2147483663 matches the interface, and both keys may be
        /// omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1745027072)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IPicture get_ImagePictureStrip([Optional, MarshalAs(UnmanagedType.Struct), In] object vStartKey, [Optional, MarshalAs(UnmanagedType.Struct), In] object vEndKey, [In, ComAliasName("stdole.OLE_COLOR")] uint oBackColor = 2147483663u);
        /// <summary>
        /// Both file methods pass the path as a BSTR and return the bool from the COM object.
        /// </summary>
        [DispId(1610809367)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SaveToFile([In, MarshalAs(UnmanagedType.BStr)] string sFile);
        [DispId(1610809368)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool LoadFromFile([In, MarshalAs(UnmanagedType.BStr)] string sFile);
    }
}
