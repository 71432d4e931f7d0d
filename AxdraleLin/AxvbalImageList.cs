namespace AxdraleLin {
    /// <summary>
    /// Windows Forms wrapper of the image list control, in the form aximp gives it; the form only
    /// places it, so it forwards none of the control's members.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{396f7ac9-a0dd-11d3-93ec-00c0dfe7442a}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public partial class AxvbalImageList : System.Windows.Forms.AxHost {
        private draleLin._dalvinexImageList ocx;

        public AxvbalImageList() : 
                base("396f7ac9-a0dd-11d3-93ec-00c0dfe7442a") {
        }

        protected override void AttachInterfaces() {
            try {
                this.ocx = ((draleLin._dalvinexImageList)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
    }
}
