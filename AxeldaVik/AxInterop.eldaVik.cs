/*
 * Hosts an ActiveX command bar control in Windows Forms. AxvbalCommandBar forwards its properties
 * and methods to the COM interface held in ocx, and AxvbalCommandBarEventMulticaster turns the
 * control's COM event callbacks into .NET events on that host. AxHost sets the order:
 * AttachInterfaces fills ocx once the COM object exists, CreateSink then connects the multicaster,
 * and DetachSink disconnects it on teardown. Every forwarded property and method throws
 * InvalidActiveXStateException while ocx is null. Each event has a small argument class with
 * public fields, and the multicaster copies those fields back into the COM call's ref parameters
 * after the handlers run.
 */
namespace AxeldaVik {
    [System.ComponentModel.DefaultEventAttribute("ButtonDropDown")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{c4c84104-78b5-4082-9239-2dad6a374111}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public partial class AxvbalCommandBar : System.Windows.Forms.AxHost {
        /// <summary>
        /// Typed COM interface of the hosted control. It stays null until AttachInterfaces
        /// succeeds, and every forwarding member checks it before use.
        /// </summary>
        private eldaVik._dalvinexCommandBar ocx;
        /// <summary>
        /// Receives COM callbacks and relays them to this host's events; CreateSink creates it.
        /// </summary>
        private AxvbalCommandBarEventMulticaster eventMulticaster;
        /// <summary>
        /// Live connection-point link between ocx and eventMulticaster. DetachSink breaks it so the
        /// COM object stops calling into the multicaster.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// AxHost creates the COM object from this class id string, so it must match the
        /// ClsidAttribute above.
        /// </summary>
        public AxvbalCommandBar() : 
                base("c4c84104-78b5-4082-9239-2dad6a374111") {
        }

        /// <summary>
        /// Hidden serialization keeps the designer from writing this value into form setup code, so
        /// it is read from the live control only at run time.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027110)]
        public virtual bool MainMenu {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MainMenu", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MainMenu;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MainMenu", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MainMenu = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027109)]
        public virtual eldaVik.ECommandBarButtonTextPosition ButtonTextPosition {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ButtonTextPosition", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ButtonTextPosition;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ButtonTextPosition", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ButtonTextPosition = value;
            }
        }

        /// <summary>
        /// Browsable(false) hides the property from the Properties window as well as from
        /// serialization.
        /// </summary>
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.Runtime.InteropServices.DispIdAttribute(1745027106)]
        public virtual int hWnd {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("hWnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.hWnd;
            }
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027105)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual eldaVik.ECommandBarOrientation Orientation {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Orientation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Orientation;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Orientation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Orientation = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027102)]
        public virtual bool Redraw {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Redraw", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Redraw;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Redraw", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Redraw = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027100)]
        public virtual bool CtlEnabled {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Enabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Enabled = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027099)]
        public virtual bool HideInfrequentlyUsed {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HideInfrequentlyUsed", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.HideInfrequentlyUsed;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HideInfrequentlyUsed", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.HideInfrequentlyUsed = value;
            }
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027098)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual eldaVik.EToolBarStyle Style {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Style", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Style;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Style", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Style = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027097)]
        public virtual int IdealSize {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IdealSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IdealSize;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.Runtime.InteropServices.DispIdAttribute(1745027095)]
        public virtual eldaVik.cCommandBars CommandBars {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CommandBars", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CommandBars;
            }
        }

        [System.Runtime.InteropServices.DispIdAttribute(1745027094)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual eldaVik.cButtons Buttons {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Buttons", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Buttons;
            }
        }

        public event __dalvinexCommandBar_RightClickEventHandler RightClick;

        /// <summary>
        /// Raised from the COM Resize callback. It carries empty EventArgs because that callback
        /// passes no data, and the name keeps it apart from the inherited Resize event.
        /// </summary>
        public event System.EventHandler ResizeEvent;

        public event __dalvinexCommandBar_RequestNewInstanceEventHandler RequestNewInstance;

        public event __dalvinexCommandBar_AfterShowMenuEventHandler AfterShowMenu;

        public event __dalvinexCommandBar_BeforeShowMenuEventHandler BeforeShowMenu;

        public event __dalvinexCommandBar_ButtonClickEventHandler ButtonClick;

        public event __dalvinexCommandBar_ButtonDropDownEventHandler ButtonDropDown;

        /// <summary>
        /// The argument is passed by ref, so the COM side can replace the caller's variable during
        /// the call.
        /// </summary>
        public virtual void let_Toolbar(ref eldaVik.cCommandBar param0) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("let_Toolbar", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.let_Toolbar(ref param0);
        }

        public virtual eldaVik.cCommandBar get_Toolbar() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_Toolbar", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_Toolbar();
        }

        /// <summary>
        /// Takes an OLE IFont, while the getter below returns a System.Drawing.Font, so reading and
        /// writing use different types.
        /// </summary>
        public virtual void let_Font(ref stdole.IFont param0) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("let_Font", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.let_Font(ref param0);
        }

        /// <summary>
        /// Converts the control's IFont into a System.Drawing.Font with AxHost's helper.
        /// </summary>
        public virtual System.Drawing.Font Ctlget_Font() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Ctlget_Font", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return System.Windows.Forms.AxHost.GetFontFromIFont(this.ocx.get_Font());
        }

        public virtual void ShowChevronMenu(int x, int y) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowChevronMenu", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowChevronMenu(x, y);
        }

        public virtual void ShowPopupMenu(int x, int y, eldaVik.cCommandBar bar) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowPopupMenu", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ShowPopupMenu(x, y, bar);
        }

        /// <summary>
        /// Both coordinates are converted in place through the ref arguments. When the caller omits
        /// hWndClient, C# passes 0.
        /// </summary>
        public virtual void ScreenCoordinatesToClient(ref int xPixels, ref int yPixels, [System.Runtime.InteropServices.Optional()] int hWndClient) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ScreenCoordinatesToClient", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ScreenCoordinatesToClient(ref xPixels, ref yPixels, hWndClient);
        }

        public virtual void ClientCoordinatesToScreen(ref int xPixels, ref int yPixels, [System.Runtime.InteropServices.Optional()] int hWndClient) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClientCoordinatesToScreen", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClientCoordinatesToScreen(ref xPixels, ref yPixels, hWndClient);
        }

        /// <summary>
        /// Optional arguments the caller leaves out arrive as 0 or 0.0f. The control's IPicture
        /// result is converted to an Image before it is returned.
        /// </summary>
        public virtual System.Drawing.Image AdjustImage(stdole.IPicture picIn, [System.Runtime.InteropServices.Optional()] int newHue, [System.Runtime.InteropServices.Optional()] int newSaturation, [System.Runtime.InteropServices.Optional()] float fLuminanceAdjustPercent) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdjustImage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return System.Windows.Forms.AxHost.GetPictureFromIPicture(this.ocx.AdjustImage(picIn, newHue, newSaturation, fLuminanceAdjustPercent));
        }

        public virtual void AdjustBackgroundImage([System.Runtime.InteropServices.Optional()] int newHue, [System.Runtime.InteropServices.Optional()] int newSaturation, [System.Runtime.InteropServices.Optional()] float fLuminanceAdjustPercent) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdjustBackgroundImage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AdjustBackgroundImage(newHue, newSaturation, fLuminanceAdjustPercent);
        }

        /// <summary>
        /// Takes an OLE IPicture by ref, while Ctlget_BackgroundImage below returns a
        /// System.Drawing.Image.
        /// </summary>
        public virtual void let_BackgroundImage(ref stdole.IPicture param0) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("let_BackgroundImage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.let_BackgroundImage(ref param0);
        }

        public virtual System.Drawing.Image Ctlget_BackgroundImage() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Ctlget_BackgroundImage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return System.Windows.Forms.AxHost.GetPictureFromIPicture(this.ocx.get_BackgroundImage());
        }

        /// <summary>
        /// Stores a per-color flag keyed by the ECustomColors value; get_UseStyleColor reads the
        /// same flag back.
        /// </summary>
        public virtual void set_UseStyleColor(eldaVik.ECustomColors eColor, bool param0) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_UseStyleColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_UseStyleColor(eColor, param0);
        }

        public virtual bool get_UseStyleColor(eldaVik.ECustomColors eColor) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_UseStyleColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_UseStyleColor(eColor);
        }

        /// <summary>
        /// The control returns an OLE color, which GetColorFromOleColor turns into a Color.
        /// </summary>
        public virtual System.Drawing.Color get_StyleColor(eldaVik.ECustomColors eColor) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_StyleColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.get_StyleColor(eColor));
        }

        /// <summary>
        /// Takes the raw OLE color value, whose low byte is red, then green, then blue. For
        /// example, 0x0000FF sets pure red. get_CustomColor returns it converted to a Color.
        /// </summary>
        public virtual void set_CustomColor(eldaVik.ECustomColors eColor, uint param0) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("set_CustomColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.set_CustomColor(eColor, param0);
        }

        public virtual System.Drawing.Color get_CustomColor(eldaVik.ECustomColors eColor) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_CustomColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.get_CustomColor(eColor));
        }

        /// <summary>
        /// AxHost calls this after AttachInterfaces. It subscribes the multicaster to the
        /// __dalvinexCommandBar event interface of ocx. Any exception is caught and dropped, so if
        /// the connection fails the control works but none of the events below are raised.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxvbalCommandBarEventMulticaster(this);
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(eldaVik.__dalvinexCommandBar));
            }
            catch (System.Exception) {
            }
        }

        /// <summary>
        /// Called by AxHost on teardown. Any exception from Disconnect is discarded, including the
        /// one thrown when CreateSink never set cookie.
        /// </summary>
        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }

        /// <summary>
        /// AxHost calls this once the COM object exists. If the cast to the typed interface throws,
        /// ocx stays null and every forwarded member then throws InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((eldaVik._dalvinexCommandBar)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }

        /// <summary>
        /// Called only by the multicaster. With no handler attached nothing happens, and the event
        /// object's fields keep the values the control passed in.
        /// </summary>
        internal void RaiseOnRightClick(object sender, __dalvinexCommandBar_RightClickEvent e) {
            if ((this.RightClick != null)) {
                this.RightClick(sender, e);
            }
        }

        /// <summary>
        /// Relays the COM Resize callback to the ResizeEvent handlers.
        /// </summary>
        internal void RaiseOnResizeEvent(object sender, System.EventArgs e) {
            if ((this.ResizeEvent != null)) {
                this.ResizeEvent(sender, e);
            }
        }

        internal void RaiseOnRequestNewInstance(object sender, __dalvinexCommandBar_RequestNewInstanceEvent e) {
            if ((this.RequestNewInstance != null)) {
                this.RequestNewInstance(sender, e);
            }
        }

        internal void RaiseOnAfterShowMenu(object sender, __dalvinexCommandBar_AfterShowMenuEvent e) {
            if ((this.AfterShowMenu != null)) {
                this.AfterShowMenu(sender, e);
            }
        }

        internal void RaiseOnBeforeShowMenu(object sender, __dalvinexCommandBar_BeforeShowMenuEvent e) {
            if ((this.BeforeShowMenu != null)) {
                this.BeforeShowMenu(sender, e);
            }
        }

        internal void RaiseOnButtonClick(object sender, __dalvinexCommandBar_ButtonClickEvent e) {
            if ((this.ButtonClick != null)) {
                this.ButtonClick(sender, e);
            }
        }

        /// <summary>
        /// Handlers may set e.cancel, and the multicaster returns that value to the control once
        /// this method returns.
        /// </summary>
        internal void RaiseOnButtonDropDown(object sender, __dalvinexCommandBar_ButtonDropDownEvent e) {
            if ((this.ButtonDropDown != null)) {
                this.ButtonDropDown(sender, e);
            }
        }
    }

    /// <summary>
    /// Arguments for RightClick. Its fields are public and writable, and the multicaster copies btn
    /// back to the COM caller after the handlers run.
    /// </summary>
    public class __dalvinexCommandBar_RightClickEvent {
        public eldaVik.cButton btn;
        public int x;
        public int y;

        public __dalvinexCommandBar_RightClickEvent(eldaVik.cButton btn, int x, int y) {
            this.btn = btn;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void __dalvinexCommandBar_RightClickEventHandler(object sender, __dalvinexCommandBar_RightClickEvent e);

    /// <summary>
    /// Handlers can replace ctl, and the replacement is written back to the control's ref argument.
    /// </summary>
    public class __dalvinexCommandBar_RequestNewInstanceEvent {
        public object ctl;

        public __dalvinexCommandBar_RequestNewInstanceEvent(object ctl) {
            this.ctl = ctl;
        }
    }

    public delegate void __dalvinexCommandBar_RequestNewInstanceEventHandler(object sender, __dalvinexCommandBar_RequestNewInstanceEvent e);

    /// <summary>
    /// Handlers can replace bar, and the replacement is written back to the control's ref argument.
    /// </summary>
    public class __dalvinexCommandBar_AfterShowMenuEvent {
        public eldaVik.cCommandBar bar;

        public __dalvinexCommandBar_AfterShowMenuEvent(eldaVik.cCommandBar bar) {
            this.bar = bar;
        }
    }

    public delegate void __dalvinexCommandBar_AfterShowMenuEventHandler(object sender, __dalvinexCommandBar_AfterShowMenuEvent e);

    public class __dalvinexCommandBar_BeforeShowMenuEvent {
        public eldaVik.cCommandBar bar;

        public __dalvinexCommandBar_BeforeShowMenuEvent(eldaVik.cCommandBar bar) {
            this.bar = bar;
        }
    }

    public delegate void __dalvinexCommandBar_BeforeShowMenuEventHandler(object sender, __dalvinexCommandBar_BeforeShowMenuEvent e);

    /// <summary>
    /// Handlers can replace btn, and the replacement is written back to the control's ref argument.
    /// </summary>
    public class __dalvinexCommandBar_ButtonClickEvent {
        public eldaVik.cButton btn;

        public __dalvinexCommandBar_ButtonClickEvent(eldaVik.cButton btn) {
            this.btn = btn;
        }
    }

    public delegate void __dalvinexCommandBar_ButtonClickEventHandler(object sender, __dalvinexCommandBar_ButtonClickEvent e);

    /// <summary>
    /// The cancel field is two-way: it starts with the control's value and, after the handlers run,
    /// goes back to the control through the ref parameter.
    /// </summary>
    public class __dalvinexCommandBar_ButtonDropDownEvent {
        public eldaVik.cButton btn;
        public bool cancel;

        public __dalvinexCommandBar_ButtonDropDownEvent(eldaVik.cButton btn, bool cancel) {
            this.btn = btn;
            this.cancel = cancel;
        }
    }

    public delegate void __dalvinexCommandBar_ButtonDropDownEventHandler(object sender, __dalvinexCommandBar_ButtonDropDownEvent e);
    /// <summary>
    /// Implements the control's COM event interface, so the connection point calls these methods
    /// directly. Each method wraps its arguments in an event object, raises the matching event on
    /// parent with parent as sender, and copies the fields back into the ref parameters.
    /// </summary>
    public class AxvbalCommandBarEventMulticaster : eldaVik.__dalvinexCommandBar {
        private AxvbalCommandBar parent;

        public AxvbalCommandBarEventMulticaster(AxvbalCommandBar parent) {
            this.parent = parent;
        }

        /// <summary>
        /// Only btn is copied back. x and y are by-value, so handler changes to them do not reach
        /// the control.
        /// </summary>
        public virtual void RightClick(ref eldaVik.cButton btn, int x, int y) {
            AxeldaVik.__dalvinexCommandBar_RightClickEvent e_cast = new AxeldaVik.__dalvinexCommandBar_RightClickEvent(btn, x, y);
            this.parent.RaiseOnRightClick(this.parent, e_cast);
            btn = e_cast.btn;
        }

        /// <summary>
        /// The COM callback carries no data, so a fresh empty EventArgs is raised.
        /// </summary>
        public virtual void Resize() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnResizeEvent(this.parent, e);
        }

        public virtual void RequestNewInstance(ref object ctl) {
            AxeldaVik.__dalvinexCommandBar_RequestNewInstanceEvent e_cast = new AxeldaVik.__dalvinexCommandBar_RequestNewInstanceEvent(ctl);
            this.parent.RaiseOnRequestNewInstance(this.parent, e_cast);
            ctl = e_cast.ctl;
        }

        public virtual void AfterShowMenu(ref eldaVik.cCommandBar bar) {
            AxeldaVik.__dalvinexCommandBar_AfterShowMenuEvent e_cast = new AxeldaVik.__dalvinexCommandBar_AfterShowMenuEvent(bar);
            this.parent.RaiseOnAfterShowMenu(this.parent, e_cast);
            bar = e_cast.bar;
        }

        public virtual void BeforeShowMenu(ref eldaVik.cCommandBar bar) {
            AxeldaVik.__dalvinexCommandBar_BeforeShowMenuEvent e_cast = new AxeldaVik.__dalvinexCommandBar_BeforeShowMenuEvent(bar);
            this.parent.RaiseOnBeforeShowMenu(this.parent, e_cast);
            bar = e_cast.bar;
        }

        public virtual void ButtonClick(ref eldaVik.cButton btn) {
            AxeldaVik.__dalvinexCommandBar_ButtonClickEvent e_cast = new AxeldaVik.__dalvinexCommandBar_ButtonClickEvent(btn);
            this.parent.RaiseOnButtonClick(this.parent, e_cast);
            btn = e_cast.btn;
        }

        /// <summary>
        /// Example: the control passes cancel false and a handler sets e.cancel to true, so cancel
        /// is true when this returns to the control. With no handler it returns false unchanged.
        /// </summary>
        public virtual void ButtonDropDown(ref eldaVik.cButton btn, ref bool cancel) {
            AxeldaVik.__dalvinexCommandBar_ButtonDropDownEvent e_cast = new AxeldaVik.__dalvinexCommandBar_ButtonDropDownEvent(btn, cancel);
            this.parent.RaiseOnButtonDropDown(this.parent, e_cast);
            btn = e_cast.btn;
            cancel = e_cast.cancel;
        }
    }
}
