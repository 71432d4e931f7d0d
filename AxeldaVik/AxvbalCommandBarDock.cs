/*
 * Hosts a second ActiveX control, the command bar dock, in Windows Forms. It follows the same
 * AxHost order as the command bar host: AttachInterfaces fills ocx, then CreateSink connects an
 * event multicaster, then DetachSink disconnects it. It exposes no properties, methods or events
 * of its own.
 */
namespace AxeldaVik {
    [System.Windows.Forms.AxHost.ClsidAttribute("{0b07efcf-4b46-4af9-8b50-9adbf0b2de4a}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxvbalCommandBarDock : System.Windows.Forms.AxHost {
        private eldaVik._dalvinexCommandBarDock ocx;
        private AxvbalCommandBarDockEventMulticaster eventMulticaster;
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// The class id string must match the ClsidAttribute for AxHost to create this control.
        /// </summary>
        public AxvbalCommandBarDock() : 
                base("0b07efcf-4b46-4af9-8b50-9adbf0b2de4a") {
        }

        /// <summary>
        /// Failures are swallowed, as in AttachInterfaces, leaving cookie null.
        /// </summary>
        protected override void CreateSink() {
            try {
                this.eventMulticaster = new AxvbalCommandBarDockEventMulticaster(this);
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(eldaVik.__dalvinexCommandBarDock));
            }
            catch (System.Exception) {
            }
        }

        protected override void DetachSink() {
            try {
                this.cookie.Disconnect();
            }
            catch (System.Exception) {
            }
        }

        protected override void AttachInterfaces() {
            try {
                this.ocx = ((eldaVik._dalvinexCommandBarDock)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
    }

    /// <summary>
    /// Implements the dock's event interface with no methods, so no dock events reach .NET code.
    /// </summary>
    public class AxvbalCommandBarDockEventMulticaster : eldaVik.__dalvinexCommandBarDock {
        private AxvbalCommandBarDock parent;

        public AxvbalCommandBarDockEventMulticaster(AxvbalCommandBarDock parent) {
            this.parent = parent;
        }
    }
}
