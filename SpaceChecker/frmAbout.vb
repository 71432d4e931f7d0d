' Shows an about window whose banner and information text are painted by hand with GDI+ instead of
' with label controls. One paint handler serves the form and both panels. It draws a gradient
' banner with title, build text and slogan, then a white block of product lines. Clicks on the
' form, logo or either panel share one action. Option Strict Off lets Single results be assigned
' to Point coordinates without explicit conversion.
Option Strict Off
Option Explicit On

Public Class frmAbout

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs on every repaint of the form or of either panel and draws straight onto both panels,
    ''' so banner and product list are redrawn after the panels paint themselves.
    ''' </summary>
    Private Sub frmAbout_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint, pnlAbout.Paint, pnlInfo.Paint

        Dim grfx As Graphics = Me.pnlAbout.CreateGraphics
        Dim Rect As New RectangleF(Me.pnlAbout.Top, Me.pnlAbout.Top, Me.pnlAbout.Width, Me.pnlAbout.Height)

        grfx.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Dim LinGra As New Drawing2D.LinearGradientBrush(Rect, clrBeginGradient, clrEndGradient, Drawing2D.LinearGradientMode.Vertical)
        grfx.FillRectangle(LinGra, Rect)

        Dim ourSize As SizeF
        Dim ourSize2 As SizeF

        ourSize = grfx.MeasureString("Space Checker", fFont18)
        ourSize2 = grfx.MeasureString("5", fFont5)

        Dim whitePen As New Pen(Color.White)
        Dim darkPen As New Pen(Color.FromKnownColor(KnownColor.ControlDark))
        ' The white outline is shifted one pixel down and right, and the dark one is one pixel
        ' smaller, so the border looks raised.
        grfx.DrawRectangle(whitePen, Rect.Top + 1, Rect.Top + 1, Rect.Width, Rect.Height)
        grfx.DrawRectangle(darkPen, Rect.Top, Rect.Top, Rect.Width - 1, Rect.Height - 1)

        Dim p As New Point(CInt(ourSize.Width / 2), CInt(ourSize.Height))

        ' The offset moves the point up by half the height of "5". If the title is 28 high and "5"
        ' is 10 high, p.Y becomes 28 - 5 = 23.
        p.Offset(CInt(-ourSize2.Width / 2), CInt(-ourSize2.Height / 2))

        grfx.DrawString("5", fFont5, Brushes.White, CSng(ourSize.Width - 5), CSng(p.Y))

        ourSize2 = grfx.MeasureString("Build " & OurVersion, fFont07)

        ' The build text is centred under the middle of the title. If the title is 120 wide and
        ' the build text is 60 wide, X = 60 - 30 = 30.
        p = New Point(ourSize.Width / 2, ourSize.Height + 10)
        p.Offset(-ourSize2.Width / 2, -ourSize2.Height / 2)


        grfx.DrawString("Space Checker", fFont18, fBrush, 5, 10)
        grfx.DrawString("Build " & OurVersion, fFont07, fBrush, CSng(p.X), CSng(p.Y))

        ' Both slogan lines are right-aligned, 40 and 20 pixels from the edge. The second line's Y
        ' reuses this first measurement.
        ourSize = grfx.MeasureString("""Creators Of Business", fFont16)
        grfx.DrawString("""Creators Of Business", fFont16, fBrush, CSng(Rect.Width - ourSize.Width - 40), 3)

        ourSize2 = grfx.MeasureString("Software Solutions""", fFont16)


        grfx.DrawString("Software Solutions""", fFont16, fBrush, CSng(Rect.Width - ourSize2.Width - 20), CSng(ourSize.Height + 2))

        Dim grfxInfo As Graphics = Me.pnlInfo.CreateGraphics
        Rect = New RectangleF(Me.pnlInfo.Top, Me.pnlInfo.Top, Me.pnlInfo.Width, Me.pnlInfo.Height)

        grfxInfo.FillRectangle(Brushes.White, Rect)

        grfxInfo.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias


        grfxInfo.DrawString("If you like Space Checker, then why not visit our website,", fFont10, fBrush, 5, 5)
        ' One measured line height sets the pitch of every product line. Multiplier 2 is skipped,
        ' leaving a blank row. With a height of 16, the rows land at 58, 74 and 90.
        ourSize = grfx.MeasureString("ABCDEF", fFont10)
        grfxInfo.DrawString("for a full listing of all our products and services.", fFont10, fBrush, 5, ourSize.Height + 7)

        grfxInfo.DrawString("Server Checker - Proved to reduce daily administration of servers and workstations", fFont10, fBrush, 5, ourSize.Height * 3 + 10)
        grfxInfo.DrawString("by over 50% - Download Now! at our website.", fFont10, fBrush, 5, ourSize.Height * 4 + 10)

        grfxInfo.DrawString("Group Text Messenger - Send SMS's to groups of people. Works on over 340", fFont10, fBrush, 5, ourSize.Height * 5 + 10)
        grfxInfo.DrawString("networks worldwide - Download Now! at our website.", fFont10, fBrush, 5, ourSize.Height * 6 + 10)


        grfxInfo.DrawString("Vortex - Intranet in a Box - Visit our website for more information.", fFont10, fBrush, 5, ourSize.Height * 7 + 10)

        ' Graphics objects from CreateGraphics are not owned by the paint event, so each one is
        ' disposed here with the brush and pens.
        LinGra.Dispose()
        whitePen.Dispose()
        darkPen.Dispose()
        grfx.Dispose()
        grfxInfo.Dispose()
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The form, the logo and both panels all pass the same address to Opener.Open.
    ''' </summary>
    Private Sub frmAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click

        Opener.Open("http://www.melvozo.co.uk")

    End Sub

    Private Sub imgLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgLogo.Click
        Opener.Open("http://www.melvozo.co.uk")

    End Sub

    Private Sub pnlAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlAbout.Click
        Opener.Open("http://www.melvozo.co.uk")

    End Sub

    Private Sub pnlInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlInfo.Click
        Opener.Open("http://www.melvozo.co.uk")

    End Sub
End Class
