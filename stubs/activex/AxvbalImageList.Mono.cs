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
            }
            else
            {
                base.CreateHandle();
            }
        }
    }
}
