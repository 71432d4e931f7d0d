namespace eldaVik
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The coclass interface of the command bar: its default interface and its events.
    /// </summary>
    [ComImport, Guid("81A3F93D-DF8E-4B07-A52C-1547338499E8"), CoClass(typeof(dalvinexCommandBarClass))]
    public interface dalvinexCommandBar : _dalvinexCommandBar, __dalvinexCommandBar_Event
    {
    }

    /// <summary>
    /// The .NET face of the __dalvinexCommandBar source interface: each add_ call advises a new
    /// sink through __dalvinexCommandBar_EventProvider, each remove_ call unadvises it.
    /// </summary>
    [ComEventInterface(typeof(__dalvinexCommandBar), typeof(__dalvinexCommandBar_EventProvider)), TypeLibType((short) 0x10), ComVisible(false)]
    public interface __dalvinexCommandBar_Event
    {
        void add_ButtonDropDown(__dalvinexCommandBar_ButtonDropDownEventHandler handler);
        void remove_ButtonDropDown(__dalvinexCommandBar_ButtonDropDownEventHandler handler);
        void add_ButtonClick(__dalvinexCommandBar_ButtonClickEventHandler handler);
        void remove_ButtonClick(__dalvinexCommandBar_ButtonClickEventHandler handler);
        void add_BeforeShowMenu(__dalvinexCommandBar_BeforeShowMenuEventHandler handler);
        void remove_BeforeShowMenu(__dalvinexCommandBar_BeforeShowMenuEventHandler handler);
        void add_AfterShowMenu(__dalvinexCommandBar_AfterShowMenuEventHandler handler);
        void remove_AfterShowMenu(__dalvinexCommandBar_AfterShowMenuEventHandler handler);
        void add_RequestNewInstance(__dalvinexCommandBar_RequestNewInstanceEventHandler handler);
        void remove_RequestNewInstance(__dalvinexCommandBar_RequestNewInstanceEventHandler handler);
        void add_Resize(__dalvinexCommandBar_ResizeEventHandler handler);
        void remove_Resize(__dalvinexCommandBar_ResizeEventHandler handler);
        void add_RightClick(__dalvinexCommandBar_RightClickEventHandler handler);
        void remove_RightClick(__dalvinexCommandBar_RightClickEventHandler handler);
    }

    /// <summary>
    /// The coclass interface of a button; Key comes from _cButton.
    /// </summary>
    [ComImport, Guid("53EFBCE3-44F5-4DBE-A81B-6F65A1754476"), CoClass(typeof(cButtonClass))]
    public interface cButton : _cButton
    {
    }

    /// <summary>
    /// The command bar's buttons. Add creates a button under a unique key; a separator takes no
    /// caption.
    /// </summary>
    [ComImport, Guid("2C5B5A0E-3A44-4F65-9E1E-6E0B2C3F4A51"), TypeLibType((short) 0x10d0)]
    public interface cButtons
    {
        [DispId(0x60030000), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        cButton Add([In, MarshalAs(UnmanagedType.BStr)] string sKey, [In, MarshalAs(UnmanagedType.BStr)] string sCaption = "", [In] EButtonStyle eStyle = EButtonStyle.eNormal);
    }

    /// <summary>
    /// A bar of buttons: a toolbar, a menu or a drop-down. Only passed between the members above.
    /// </summary>
    [ComImport, Guid("8B1E4C7D-5F2A-4B39-A6D0-3C9E7F1B2D84"), TypeLibType((short) 0x10d0)]
    public interface cCommandBar
    {
    }

    [ComImport, Guid("D4F7A2B9-1C6E-4E83-B5A1-9F0C2E6D7B35"), TypeLibType((short) 0x10d0)]
    public interface cCommandBars
    {
    }

    [ComImport, Guid("6E2A9C41-7B3D-4F58-8C16-A0D5E9B3F272"), TypeLibType((short) 0x10d0)]
    public interface _dalvinexCommandBarDock
    {
    }

    [ComImport, Guid("10279B07-D929-4753-BC48-89544F5EF13A"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType((short) 0x1090)]
    public interface __dalvinexCommandBarDock
    {
    }

    [ComEventInterface(typeof(__dalvinexCommandBarDock), typeof(__dalvinexCommandBarDock_EventProvider)), TypeLibType((short) 0x10), ComVisible(false)]
    public interface __dalvinexCommandBarDock_Event
    {
    }

    internal sealed partial class __dalvinexCommandBar_EventProvider
    {
        /// <summary>
        /// The finalizer runs the cleanup for a provider that was never disposed.
        /// </summary>
        ~__dalvinexCommandBar_EventProvider()
        {
            this.Cleanup();
        }

        /// <summary>
        /// Dispose's and the finalizer's cleanup: unadvises every sink helper still listed and
        /// releases the connection point.
        /// </summary>
        private void Cleanup()
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    return;
                }
                foreach (__dalvinexCommandBar_SinkHelper eventSinkHelper in this.m_aEventSinkHelpers)
                {
                    this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                }
                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                this.m_ConnectionPoint = null;
                this.m_aEventSinkHelpers = null;
            }
        }
    }

    internal sealed partial class __dalvinexCommandBarDock_EventProvider
    {
        /// <summary>
        /// The finalizer runs the cleanup for a provider that was never disposed.
        /// </summary>
        ~__dalvinexCommandBarDock_EventProvider()
        {
            this.Cleanup();
        }

        /// <summary>
        /// Dispose's and the finalizer's cleanup: unadvises every sink helper still listed and
        /// releases the connection point.
        /// </summary>
        private void Cleanup()
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    return;
                }
                foreach (__dalvinexCommandBarDock_SinkHelper eventSinkHelper in this.m_aEventSinkHelpers)
                {
                    this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                }
                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                this.m_ConnectionPoint = null;
                this.m_aEventSinkHelpers = null;
            }
        }
    }
}

namespace SSubTimer6
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// What the subclasser does with a message: let the control see it before or after the
    /// original window procedure, or consume it.
    /// </summary>
    public enum EMsgResponse
    {
        emrConsume = 0,
        emrPostProcess = 1,
        emrPreprocess = 2,
    }

    /// <summary>
    /// Implemented by a control that subclasses a window: MsgResponse tells how WindowProc takes
    /// the messages.
    /// </summary>
    [ComImport, Guid("5A2E8C13-9D4B-4F7E-A6C2-1B3D5F7E9A20"), TypeLibType((short) 0x10d0)]
    public interface _ISubclass
    {
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        EMsgResponse get_MsgResponse();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall)]
        void set_MsgResponse([In] EMsgResponse MsgResponse);
        [MethodImpl(MethodImplOptions.InternalCall)]
        int WindowProc([In] int hwnd, [In] int iMsg, [In] int wParam, [In] int lParam);
    }
}
