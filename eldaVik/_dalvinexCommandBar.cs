/*
 * Declares a dual, dispatchable COM interface for a command bar, so managed code can call an
 * unmanaged object either through its vtable or by dispatch id. No managed logic runs here: each
 * member is an InternalCall stub that the runtime forwards to the COM object. Object-valued
 * properties come as get_, let_ and set_ methods that share one dispatch id, and the colour
 * members are indexed by an ECustomColors key. The order of members must match the unmanaged
 * vtable, so inserting or reordering entries would route calls to the wrong slots.
 */
namespace eldaVik
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComConversionLoss flags that some type information has no managed counterpart here, and
    /// FNonExtensible means no members beyond those described can be added at run time through
    /// dispatch.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("81A3F93D-DF8E-4B07-A52C-1547338499E8"), ComConversionLoss]
    public interface _dalvinexCommandBar
    {
        /// <summary>
        /// Reserves vtable slots so the members below bind to the right unmanaged entries; removing
        /// it would shift every later slot.
        /// </summary>
        [SpecialName]
        void _VtblGap7_485();
        /// <summary>
        /// Only a getter is declared for this colour, unlike UseStyleColor and CustomColor, which
        /// pair a getter and a setter under one dispatch id.
        /// </summary>
        [DispId(0x68030029), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_StyleColor([In] ECustomColors eColor);
        /// <summary>
        /// Indexed boolean keyed by eColor; the setter below shares this dispatch id and takes the
        /// new value as p1 after the key.
        /// </summary>
        [DispId(0x68030028), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        bool get_UseStyleColor([In] ECustomColors eColor);
        [DispId(0x68030028), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        void set_UseStyleColor([In] ECustomColors eColor, [In] bool p1);
        [DispId(0x68030027), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.IPicture get_BackgroundImage();
        /// <summary>
        /// Let and Set variants of BackgroundImage share one dispatch id and pass the picture by
        /// reference, so the callee can write a different reference back into the caller's
        /// variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030027), SpecialName]
        void let_BackgroundImage([In, Out, MarshalAs(UnmanagedType.Interface)] ref stdole.IPicture p0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030027), SpecialName]
        void set_BackgroundImage([In, Out, MarshalAs(UnmanagedType.Interface)] ref stdole.IPicture p0);
        /// <summary>
        /// When an argument is omitted, -1, -1 and 0 are sent; the callee decides what those values
        /// do.
        /// </summary>
        [DispId(0x6003002C), MethodImpl(MethodImplOptions.InternalCall)]
        void AdjustBackgroundImage([In] int newHue = -1, [In] int newSaturation = -1, [In] float fLuminanceAdjustPercent = 0f);
        /// <summary>
        /// Takes the same optional hue, saturation and luminance arguments as
        /// AdjustBackgroundImage, but works on the picture passed in and returns a picture instead
        /// of acting on the bar's background.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003002D)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.IPicture AdjustImage([In, MarshalAs(UnmanagedType.Interface)] stdole.IPicture picIn, [In] int newHue = -1, [In] int newSaturation = -1, [In] float fLuminanceAdjustPercent = 0f);
        /// <summary>
        /// Converts in place: both coordinates go in by reference and hold the converted values
        /// after the call, and hWndClient is 0 when omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030031)]
        void ClientCoordinatesToScreen([In, Out] ref int xPixels, [In, Out] ref int yPixels, [In] int hWndClient = 0);
        /// <summary>
        /// Uses the same in-place ref convention and optional window handle as
        /// ClientCoordinatesToScreen.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030032)]
        void ScreenCoordinatesToClient([In, Out] ref int xPixels, [In, Out] ref int yPixels, [In] int hWndClient = 0);
        /// <summary>
        /// Bar is marshalled as a COM interface, so the argument must be a cCommandBar object that
        /// can cross to the unmanaged side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030033)]
        void ShowPopupMenu([In] int x, [In] int y, [In, MarshalAs(UnmanagedType.Interface)] cCommandBar Bar);
        [DispId(0x60030034), MethodImpl(MethodImplOptions.InternalCall)]
        void ShowChevronMenu([In] int x, [In] int y);
        [DispId(0x6803001D), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.IFont get_Font();
        [SpecialName, DispId(0x6803001D), MethodImpl(MethodImplOptions.InternalCall)]
        void let_Font([In, Out, MarshalAs(UnmanagedType.Interface)] ref stdole.IFont p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001D)]
        void set_Font([In, Out, MarshalAs(UnmanagedType.Interface)] ref stdole.IFont p0);
        /// <summary>
        /// Returns a cCommandBar, the same type ShowPopupMenu accepts; the let_ and set_ methods
        /// below assign it by reference under the same dispatch id.
        /// </summary>
        [DispId(0x68030018), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        cCommandBar get_Toolbar();
        [DispId(0x68030018), SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        void let_Toolbar([In, Out, MarshalAs(UnmanagedType.Interface)] ref cCommandBar p0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030018), SpecialName]
        void set_Toolbar([In, Out, MarshalAs(UnmanagedType.Interface)] ref cCommandBar p0);
        [DispId(0x68030026)]
        bool MainMenu { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030026)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030026)] set; }
        [DispId(0x68030025)]
        ECommandBarButtonTextPosition ButtonTextPosition { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030025)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030025)] set; }
        /// <summary>
        /// Read-only int handle, the same kind of value ClientCoordinatesToScreen accepts as
        /// hWndClient.
        /// </summary>
        [DispId(0x68030022)]
        int hWnd { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030022)] get; }
        [DispId(0x68030021)]
        ECommandBarOrientation Orientation { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030021)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030021)] set; }
        [DispId(0x6803001E)]
        bool Redraw { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6803001E)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6803001E)] set; }
        [DispId(0x6803001C)]
        bool Enabled { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6803001C)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6803001C)] set; }
        [DispId(0x6803001B)]
        bool HideInfrequentlyUsed { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6803001B)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6803001B)] set; }
        [DispId(0x6803001A)]
        EToolBarStyle Style { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6803001A)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6803001A)] set; }
        /// <summary>
        /// Only a getter is declared, so the ideal size can be read but not assigned through this
        /// interface.
        /// </summary>
        [DispId(0x68030019)]
        int IdealSize { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030019)] get; }
        /// <summary>
        /// CommandBars and Buttons are read-only links to collection interfaces, both marshalled as
        /// COM interfaces.
        /// </summary>
        [DispId(0x68030017)]
        cCommandBars CommandBars { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030017)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(0x68030016)]
        cButtons Buttons { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030016)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// Getter and setter share one dispatch id, as an indexed property keyed by eColor; the
        /// colour is an OLE_COLOR.
        /// </summary>
        [DispId(0x6803002A), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_CustomColor([In] ECustomColors eColor);
        /// <summary>
        /// The key comes first and the OLE_COLOR value second, the same argument order as
        /// set_UseStyleColor.
        /// </summary>
        [DispId(0x6803002A), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        void set_CustomColor([In] ECustomColors eColor, [In, ComAliasName("stdole.OLE_COLOR")] uint p1);
    }
}
