// Stand-in for the command-bar ActiveX control, an OCX that cannot be had here. It keeps the
// buttons added through Buttons with their key, caption and style, shows them in a WinForms
// ToolBar inside the wrapper's window (a separator draws a gap), and calls the advised sink's
// ButtonClick with the button clicked. The members that Space Checker does not call throw
// NotSupportedException.
using System;
using System.Windows.Forms;
using eldaVik;
using stdole;

namespace ActiveXStandIns
{
    internal class CommandBarStandIn : _dalvinexCommandBar, cButtons
    {
        private readonly ToolBar toolBar = new ToolBar();

        internal CommandBarStandIn(Control host, __dalvinexCommandBar sink)
        {
            toolBar.Appearance = ToolBarAppearance.Flat;
            toolBar.ButtonClick += (sender, e) =>
            {
                cButton btn = (cButton)e.Button.Tag;
                sink.ButtonClick(ref btn);
            };
            host.Controls.Add(toolBar);
        }

        public cButtons Buttons { get { return this; } }

        public cButton Add(string sKey, string sCaption = "", EButtonStyle eStyle = EButtonStyle.eNormal)
        {
            ButtonStandIn btn = new ButtonStandIn(sKey);
            ToolBarButton shown = new ToolBarButton(sCaption);
            shown.Style = eStyle == EButtonStyle.eSeparator ? ToolBarButtonStyle.Separator : ToolBarButtonStyle.PushButton;
            shown.Tag = btn;
            toolBar.Buttons.Add(shown);
            return btn;
        }

        internal static NotSupportedException Unused()
        {
            return new NotSupportedException("The command-bar stand-in does not do this.");
        }

        // Virtual: the compiler treats a vtable gap as no interface member, and Mono then finds
        // only a virtual method of that name to fill the interface's slot.
        public virtual void _VtblGap7_485() { throw Unused(); }
        public uint get_StyleColor(ECustomColors eColor) { throw Unused(); }
        public bool get_UseStyleColor(ECustomColors eColor) { throw Unused(); }
        public void set_UseStyleColor(ECustomColors eColor, bool p1) { throw Unused(); }
        public IPicture get_BackgroundImage() { throw Unused(); }
        public void let_BackgroundImage(ref IPicture p0) { throw Unused(); }
        public void set_BackgroundImage(ref IPicture p0) { throw Unused(); }
        public void AdjustBackgroundImage(int newHue, int newSaturation, float fLuminanceAdjustPercent) { throw Unused(); }
        public IPicture AdjustImage(IPicture picIn, int newHue, int newSaturation, float fLuminanceAdjustPercent) { throw Unused(); }
        public void ClientCoordinatesToScreen(ref int xPixels, ref int yPixels, int hWndClient) { throw Unused(); }
        public void ScreenCoordinatesToClient(ref int xPixels, ref int yPixels, int hWndClient) { throw Unused(); }
        public void ShowPopupMenu(int x, int y, cCommandBar Bar) { throw Unused(); }
        public void ShowChevronMenu(int x, int y) { throw Unused(); }
        public IFont get_Font() { throw Unused(); }
        public void let_Font(ref IFont p0) { throw Unused(); }
        public void set_Font(ref IFont p0) { throw Unused(); }
        public cCommandBar get_Toolbar() { throw Unused(); }
        public void let_Toolbar(ref cCommandBar p0) { throw Unused(); }
        public void set_Toolbar(ref cCommandBar p0) { throw Unused(); }
        public bool MainMenu { get { throw Unused(); } set { throw Unused(); } }
        public ECommandBarButtonTextPosition ButtonTextPosition { get { throw Unused(); } set { throw Unused(); } }
        public int hWnd { get { throw Unused(); } }
        public ECommandBarOrientation Orientation { get { throw Unused(); } set { throw Unused(); } }
        public bool Redraw { get { throw Unused(); } set { throw Unused(); } }
        public bool Enabled { get { throw Unused(); } set { throw Unused(); } }
        public bool HideInfrequentlyUsed { get { throw Unused(); } set { throw Unused(); } }
        public EToolBarStyle Style { get { throw Unused(); } set { throw Unused(); } }
        public int IdealSize { get { throw Unused(); } }
        public cCommandBars CommandBars { get { throw Unused(); } }
        public uint get_CustomColor(ECustomColors eColor) { throw Unused(); }
        public void set_CustomColor(ECustomColors eColor, uint p1) { throw Unused(); }
    }

    /// <summary>A button of the stand-in: its key; the ToolBar keeps its caption and style.</summary>
    internal sealed class ButtonStandIn : cButton
    {
        private readonly string key;

        internal ButtonStandIn(string key)
        {
            this.key = key;
        }

        public string Key { get { return key; } }

        public cCommandBar get_Bar() { throw CommandBarStandIn.Unused(); }
        public void let_Bar(ref cCommandBar p0) { throw CommandBarStandIn.Unused(); }
        public void set_Bar(ref cCommandBar p0) { throw CommandBarStandIn.Unused(); }
        public object get_PanelControl() { throw CommandBarStandIn.Unused(); }
        public void let_PanelControl(ref object p0) { throw CommandBarStandIn.Unused(); }
        public void set_PanelControl(ref object p0) { throw CommandBarStandIn.Unused(); }
    }
}
