' Splash form that paints a gradient banner with company text on its panel and closes either from
' its link or from its image. Closing through the link reads the "ShowSteps" value that frmSteps
' writes, and opens frmSteps first unless that value says otherwise. Clicking the image passes the
' site address to Opener.Open before closing.
Imports System.Drawing.Drawing2D

Public Class frmSplash

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub lnkClose_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClose.LinkClicked
        Dim strGetSettings As Object

        ' GetSetting returns an empty string when nothing has been saved yet, so a first run
        ' counts the same as "Yes".
        strGetSettings = GetSetting("Space Checker 5", "Main", "ShowSteps")

        ' Only a stored "No" suppresses the steps form; it is shown as a separate window before
        ' this one closes.
        If strGetSettings = "Yes" Or strGetSettings = "" Then
            Dim frmStepsForm As New frmSteps
            frmStepsForm.Show()
        End If

        Me.Close()
    End Sub

    Private Sub pnlAbout_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlAbout.Paint

        ' The panel is drawn through its own Graphics object, which is disposed at the end
        ' together with the brush and pens.
        Dim grfx As Graphics = Me.pnlAbout.CreateGraphics()
        Dim r As New RectangleF(Me.pnlAbout.Top, Me.pnlAbout.Top, Me.pnlAbout.Width, Me.pnlAbout.Height)
        Dim myBrush As LinearGradientBrush
        Dim ourSize, OurSize2 As SizeF

        grfx.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        myBrush = New LinearGradientBrush(r, clrBeginGradient, clrEndGradient, LinearGradientMode.Vertical)
        grfx.FillRectangle(myBrush, r)

        ourSize = grfx.MeasureString("Melvozo", fFont18)
        OurSize2 = grfx.MeasureString("5", fFont5)

        Dim p As New Pen(Color.White)
        Dim p2 As New Pen(Color.FromKnownColor(KnownColor.ControlDark))

        ' The white rectangle sits one pixel down and right of the dark one, which gives the
        ' banner a bevelled edge.
        grfx.DrawRectangle(p, r.Top + 1, r.Top + 1, r.Width, r.Height)
        grfx.DrawRectangle(p2, r.Top, r.Top, r.Width - 1, r.Height - 1)

        grfx.DrawString("Melvozo", fFont18, fBrush, 5, 10)

        ourSize = grfx.MeasureString("""Creators Of Business", fFont16)
        ' Right-aligned: with a panel 400 wide and text 200 wide, the first line starts at x =
        ' 160.
        grfx.DrawString("""Creators Of Business", fFont16, fBrush, r.Width - ourSize.Width - 40, 3)

        OurSize2 = grfx.MeasureString("Software Solutions""", fFont16)
        ' The second line sits just below the first, using the first line's measured height plus
        ' 2, and is indented 20 from the right instead of 40.
        grfx.DrawString("Software Solutions""", fFont16, fBrush, r.Width - OurSize2.Width - 20, ourSize.Height + 2)

        myBrush.Dispose()
        p.Dispose()
        p2.Dispose()
        grfx.Dispose()
    End Sub

    Private Sub imgSplash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgSplash.Click
        Opener.Open("http://www.melvozo.example")
        Me.Close()

    End Sub
End Class
