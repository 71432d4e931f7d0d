// Stand-in for the ActiveX hosting of the command bar under Mono: off Windows the control gets a
// plain window of its own, the command-bar stand-in as its ocx, and the control's own event
// multicaster handed to the stand-in in place of a ConnectionPointCookie (whose finalizer throws
// under Mono). On Windows AxHost's own path stays.
namespace AxeldaVik
{
    public partial class AxvbalCommandBar
    {
        protected override void CreateHandle()
        {
            if (!ActiveXStandIns.OwnWindow.OffWindows)
            {
                base.CreateHandle();
                return;
            }
            ActiveXStandIns.OwnWindow.Create(this);
            // Never focused, so that no key reaches AxHost's PreProcessMessage, which throws.
            SetStyle(System.Windows.Forms.ControlStyles.Selectable, false);
            if (this.ocx == null)
            {
                this.eventMulticaster = new AxvbalCommandBarEventMulticaster(this);
                this.ocx = new ActiveXStandIns.CommandBarStandIn(this, this.eventMulticaster);
            }
        }

        /// <summary>
        /// AxHost's WndProc passes every message to DefWndProc, so off Windows the bounds would
        /// never follow the window's moves; they are taken as they are set.
        /// </summary>
        protected override void SetBoundsCore(int x, int y, int width, int height, System.Windows.Forms.BoundsSpecified specified)
        {
            base.SetBoundsCore(x, y, width, height, specified);
            if (ActiveXStandIns.OwnWindow.OffWindows)
            {
                UpdateBounds(x, y, width, height);
            }
        }

        /// <summary>
        /// Off Windows the control has no mnemonics: Control's answer, where AxHost's throws (a
        /// form asks every control on Alt and a letter).
        /// </summary>
        protected override bool ProcessMnemonic(char charCode)
        {
            return !ActiveXStandIns.OwnWindow.OffWindows && base.ProcessMnemonic(charCode);
        }
    }
}
