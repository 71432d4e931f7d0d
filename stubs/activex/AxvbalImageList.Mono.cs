// Stand-in for the ActiveX hosting of the image list under Mono: off Windows the control gets a
// plain window of its own, hidden as the image list is at run time, and no ocx (no job calls the
// image list's members). On Windows AxHost's own path stays.
namespace AxdraleLin
{
    public partial class AxvbalImageList
    {
        protected override void CreateHandle()
        {
            if (ActiveXStandIns.OwnWindow.OffWindows)
            {
                ActiveXStandIns.OwnWindow.Create(this);
                ActiveXStandIns.OwnWindow.Hide(this);
                SetStyle(System.Windows.Forms.ControlStyles.Selectable, false);
            }
            else
            {
                base.CreateHandle();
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
