namespace eldaVik
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// TypeLibType 0x20 is the FControl flag, so the type library marks this coclass as a control.
    /// ClassInterface 0 is None, so callers reach it only through the listed interfaces. The
    /// ComSourceInterfaces string is a null-separated list that ends in a double null, and it names
    /// __dalvinexCommandBar as the event source.
    /// </summary>
    [ComImport, Guid("C4C84104-78B5-4082-9239-2DAD6A374111"), TypeLibType((short) 0x20), ComSourceInterfaces("eldaVik.__dalvinexCommandBar\0\0"), ClassInterface((short) 0)]
    public class dalvinexCommandBarClass : _dalvinexCommandBar, dalvinexCommandBar, __dalvinexCommandBar_Event, SSubTimer6._ISubclass
    {
        /// <summary>
        /// The value returned is an OLE_COLOR: a uint that holds either an RGB value or a system
        /// colour index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07e9)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_StyleColor([In] ECustomColors eColor);
        /// <summary>
        /// Reads the flag of the indexed property that set_UseStyleColor writes, for the same
        /// eColor key.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07e8)]
        public virtual extern bool get_UseStyleColor([In] ECustomColors eColor);
        /// <summary>
        /// This shares its DispId with get_UseStyleColor, so both are one indexed property keyed by
        /// eColor.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07e8)]
        public virtual extern void set_UseStyleColor([In] ECustomColors eColor, [In] bool p1);
        /// <summary>
        /// Returns the picture as an IPicture interface pointer. It forms one property with the
        /// let_ and set_ methods below, which share its DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07e7)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern stdole.IPicture get_BackgroundImage();
        /// <summary>
        /// let_ and set_ share one DispId. They are the by-value and by-reference assignments of
        /// the same property, and both take the picture by ref as the type library declares.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07e7)]
        public virtual extern void let_BackgroundImage([In, Out, MarshalAs(UnmanagedType.Interface)] ref stdole.IPicture p0);
        /// <summary>
        /// Because the picture is passed [In, Out] by ref, the marshaller copies any value the
        /// callee writes back into the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07e7)]
        public virtual extern void set_BackgroundImage([In, Out, MarshalAs(UnmanagedType.Interface)] ref stdole.IPicture p0);
        /// <summary>
        /// Omitted arguments are sent as -1, -1 and 0f.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x602562ec)]
        public virtual extern void AdjustBackgroundImage([In] int newHue = -1, [In] int newSaturation = -1, [In] float fLuminanceAdjustPercent = 0f);
        /// <summary>
        /// Returns a new IPicture built from picIn. Omitted arguments get the same -1, -1 and 0f
        /// defaults as AdjustBackgroundImage.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x602562ed)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern stdole.IPicture AdjustImage([In, MarshalAs(UnmanagedType.Interface)] stdole.IPicture picIn, [In] int newHue = -1, [In] int newSaturation = -1, [In] float fLuminanceAdjustPercent = 0f);
        /// <summary>
        /// When hWndClient is omitted, 0 is passed. The coordinates are converted in place through
        /// the ref parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x602562f1)]
        public virtual extern void ClientCoordinatesToScreen([In, Out] ref int xPixels, [In, Out] ref int yPixels, [In] int hWndClient = 0);
        /// <summary>
        /// The reverse of ClientCoordinatesToScreen: xPixels and yPixels are overwritten in place,
        /// and hWndClient is sent as 0 when omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x602562f2)]
        public virtual extern void ScreenCoordinatesToClient([In, Out] ref int xPixels, [In, Out] ref int yPixels, [In] int hWndClient = 0);
        /// <summary>
        /// x and y give where the menu appears. Bar is the cCommandBar to show, passed as an
        /// interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x602562f3)]
        public virtual extern void ShowPopupMenu([In] int x, [In] int y, [In, MarshalAs(UnmanagedType.Interface)] cCommandBar Bar);
        /// <summary>
        /// Takes only a position. No bar is passed, unlike ShowPopupMenu.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x602562f4)]
        public virtual extern void ShowChevronMenu([In] int x, [In] int y);
        /// <summary>
        /// Returns the font as an IFont interface pointer. It forms one property with let_Font and
        /// set_Font through the shared DispId 0x683f07dd.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07dd)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern stdole.IFont get_Font();
        /// <summary>
        /// The order of the In, Out and MarshalAs attributes differs from set_Font, but attribute
        /// order has no effect on marshalling.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07dd)]
        public virtual extern void let_Font([MarshalAs(UnmanagedType.Interface), In, Out] ref stdole.IFont p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07dd)]
        public virtual extern void set_Font([MarshalAs(UnmanagedType.Interface), Out, In] ref stdole.IFont p0);
        /// <summary>
        /// Returns the bar as a cCommandBar interface pointer. It forms one property with
        /// let_Toolbar and set_Toolbar.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07d8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern cCommandBar get_Toolbar();
        /// <summary>
        /// The ref parameter lets the callee replace the caller's cCommandBar reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07d8)]
        public virtual extern void let_Toolbar([MarshalAs(UnmanagedType.Interface), In, Out] ref cCommandBar p0);
        /// <summary>
        /// The reference-assign form of the Toolbar property, sharing DispId 0x683f07d8 with its
        /// getter and let_Toolbar.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07d8)]
        public virtual extern void set_Toolbar([In, Out, MarshalAs(UnmanagedType.Interface)] ref cCommandBar p0);
        /// <summary>
        /// Unlike the members above, MsgResponse and WindowProc carry no DispId attribute. They
        /// implement SSubTimer6._ISubclass for window subclassing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern SSubTimer6.EMsgResponse get_MsgResponse();
        /// <summary>
        /// Takes one of the three EMsgResponse values: 0 consume, 1 post-process or 2 preprocess.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void set_MsgResponse([In] SSubTimer6.EMsgResponse MsgResponse);
        /// <summary>
        /// The window handle and message parameters are passed as 32-bit ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int WindowProc([In] int hwnd, [In] int iMsg, [In] int wParam, [In] int lParam);
        /// <summary>
        /// Present because the class implements _dalvinexCommandBar, which declares this
        /// slot-reserving member. Here it carries no DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void _VtblGap7_485();
        /// <summary>
        /// A bool property whose getter and setter share the property's own DispId.
        /// </summary>
        [DispId(0x683f07e6)]
        public virtual extern bool MainMenu { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07e6)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07e6)] set; }
        /// <summary>
        /// Typed as the ECommandBarButtonTextPosition enum, so only that enum's values can be
        /// assigned from managed code.
        /// </summary>
        [DispId(0x683f07e5)]
        public virtual extern ECommandBarButtonTextPosition ButtonTextPosition { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07e5)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07e5)] set; }
        /// <summary>
        /// Read-only. The bar's window handle comes back as a 32-bit int, the same width WindowProc
        /// uses for hwnd.
        /// </summary>
        [DispId(0x683f07e2)]
        public virtual extern int hWnd { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07e2)] get; }
        /// <summary>
        /// Get and set share one DispId and use the ECommandBarOrientation enum.
        /// </summary>
        [DispId(0x683f07e1)]
        public virtual extern ECommandBarOrientation Orientation { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07e1)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07e1)] set; }
        /// <summary>
        /// A bool that can be both read and written, with one DispId for both accessors.
        /// </summary>
        [DispId(0x683f07de)]
        public virtual extern bool Redraw { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07de)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07de)] set; }
        /// <summary>
        /// A readable and writable bool on DispId 0x683f07dc.
        /// </summary>
        [DispId(0x683f07dc)]
        public virtual extern bool Enabled { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07dc)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07dc)] set; }
        /// <summary>
        /// A readable and writable bool on DispId 0x683f07db.
        /// </summary>
        [DispId(0x683f07db)]
        public virtual extern bool HideInfrequentlyUsed { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07db)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07db)] set; }
        /// <summary>
        /// Typed as EToolBarStyle, with one DispId for get and set.
        /// </summary>
        [DispId(0x683f07da)]
        public virtual extern EToolBarStyle Style { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07da)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07da)] set; }
        /// <summary>
        /// Read-only: it has no setter, so managed code cannot assign it.
        /// </summary>
        [DispId(0x683f07d9)]
        public virtual extern int IdealSize { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07d9)] get; }
        /// <summary>
        /// Read-only. It returns the cCommandBars collection as an interface pointer.
        /// </summary>
        [DispId(0x683f07d7)]
        public virtual extern cCommandBars CommandBars { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07d7)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// Read-only. Callers create buttons through the returned collection's Add, which takes a
        /// key, an optional caption and an optional EButtonStyle.
        /// </summary>
        [DispId(0x683f07d6)]
        public virtual extern cButtons Buttons { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x683f07d6)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// An indexed property keyed by eColor. The colour is a uint tagged as stdole.OLE_COLOR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07ea)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_CustomColor([In] ECustomColors eColor);
        /// <summary>
        /// Shares DispId 0x683f07ea with get_CustomColor. The ComAliasName on p1 keeps the value
        /// typed as an OLE_COLOR in the type library.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x683f07ea)]
        public virtual extern void set_CustomColor([In] ECustomColors eColor, [In, ComAliasName("stdole.OLE_COLOR")] uint p1);
        /// <summary>
        /// The add_ and remove_ pairs of __dalvinexCommandBar_Event, served by its event provider.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_ButtonDropDown([In] __dalvinexCommandBar_ButtonDropDownEventHandler handler);
        /// <summary>
        /// Pairs with add_ButtonDropDown for the same handler type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_ButtonDropDown([In] __dalvinexCommandBar_ButtonDropDownEventHandler handler);
        /// <summary>
        /// Subscribes a handler to the ButtonClick event.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_ButtonClick([In] __dalvinexCommandBar_ButtonClickEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_ButtonClick([In] __dalvinexCommandBar_ButtonClickEventHandler handler);
        /// <summary>
        /// Subscribes a handler to the BeforeShowMenu event.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_BeforeShowMenu([In] __dalvinexCommandBar_BeforeShowMenuEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_BeforeShowMenu([In] __dalvinexCommandBar_BeforeShowMenuEventHandler handler);
        /// <summary>
        /// Subscribes a handler to the AfterShowMenu event.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_AfterShowMenu([In] __dalvinexCommandBar_AfterShowMenuEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_AfterShowMenu([In] __dalvinexCommandBar_AfterShowMenuEventHandler handler);
        /// <summary>
        /// Subscribes a handler to the RequestNewInstance event.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_RequestNewInstance([In] __dalvinexCommandBar_RequestNewInstanceEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_RequestNewInstance([In] __dalvinexCommandBar_RequestNewInstanceEventHandler handler);
        /// <summary>
        /// Subscribes a handler to the Resize event.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_Resize([In] __dalvinexCommandBar_ResizeEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_Resize([In] __dalvinexCommandBar_ResizeEventHandler handler);
        /// <summary>
        /// Subscribes a handler to the RightClick event.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_RightClick([In] __dalvinexCommandBar_RightClickEventHandler handler);
        /// <summary>
        /// The last remove_ of the seven event pairs. Each pair takes its own delegate type from
        /// __dalvinexCommandBar_Event.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_RightClick([In] __dalvinexCommandBar_RightClickEventHandler handler);
    }

}
