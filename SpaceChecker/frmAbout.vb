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

        Dim MI As Graphics = Me.pnlAbout.CreateGraphics
        ' Both coordinates come from the panel's Top; pnlAbout sits at 0,0, so the gradient starts
        ' at its corner.
        Dim TotalRect As New RectangleF(Me.pnlAbout.Top, Me.pnlAbout.Top, Me.pnlAbout.Width, Me.pnlAbout.Height)

        Dim Rect As RectangleF = TotalRect

        MI.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Dim LinGra As New Drawing2D.LinearGradientBrush(Rect, clrBeginGradient, clrEndGradient, Drawing2D.LinearGradientMode.Vertical)
        MI.FillRectangle(LinGra, Rect)

        Dim txt2Width As New SizeF
        Dim txt5Height As New SizeF

        txt2Width = MI.MeasureString("Space Checker", fFont18)
        txt5Height = MI.MeasureString("5", fFont5)

        Dim White As New Pen(Color.White)
        Dim SB As New Pen(Color.FromKnownColor(KnownColor.ControlDark))
        ' The white frame is shifted one pixel down and right and the dark one is a pixel smaller,
        ' giving a raised edge.
        MI.DrawRectangle(White, Rect.Top + 1, Rect.Top + 1, Rect.Width, Rect.Height)
        MI.DrawRectangle(SB, Rect.Top, Rect.Top, Rect.Width - 1, Rect.Height - 1)

        Dim Te As New Point(CInt(txt2Width.Width / 2), CInt(txt2Width.Height))

        Dim TP As Point = Te

        TP.Offset(CInt(-txt5Height.Width / 2), CInt(-txt5Height.Height / 2))

        ' Drawn before the title so the title paints over the overlap. Its top is the title height
        ' less half its own: a 30 high title and 50 high "5" give y 5.
        MI.DrawString("5", fFont5, Brushes.White, CSng(txt2Width.Width - 5), CSng(TP.Y))

        txt5Height = MI.MeasureString("Build " & OurVersion, fFont06)

        Te = New Point(txt2Width.Width / 2, txt2Width.Height + 10)

        TP = Te
        ' Centres the build line under the title's midpoint, 10 pixels lower: a 200 by 30 title
        ' and 80 by 12 text give 60, 34.
        TP.Offset(-txt5Height.Width / 2, -txt5Height.Height / 2)


        MI.DrawString("Space Checker", fFont18, fBrush, 5, 10)
        MI.DrawString("Build " & OurVersion, fFont06, fBrush, CSng(TP.X), CSng(TP.Y))

        txt2Width = MI.MeasureString("""Creators Of Business", fFont16)
        MI.DrawString("""Creators Of Business", fFont16, fBrush, CSng(Rect.Width - txt2Width.Width - 40), 3)

        txt5Height = MI.MeasureString("Software Solutions""", fFont16)


        MI.DrawString("Software Solutions""", fFont16, fBrush, CSng(Rect.Width - txt5Height.Width - 20), CSng(txt2Width.Height + 2))

        Dim SomeGraphics As Graphics = Me.pnlInfo.CreateGraphics
        TotalRect = New RectangleF(Me.pnlInfo.Top, Me.pnlInfo.Top, Me.pnlInfo.Width, Me.pnlInfo.Height)
        Rect = TotalRect

        SomeGraphics.FillRectangle(Brushes.White, Rect)

        SomeGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias


        SomeGraphics.DrawString("If you like Space Checker, then why not visit our website,", fFont10, fBrush, 5, 5)
        ' One line height; later rows are multiples of it plus 10, leaving row 2 blank as a gap.
        txt2Width = MI.MeasureString("ABCDEF", fFont10)
        SomeGraphics.DrawString("for a full listing of all our products and services.", fFont10, fBrush, 5, txt2Width.Height + 7)

        SomeGraphics.DrawString("Server Checker - Proved to reduce daily administration of servers and workstations", fFont10, fBrush, 5, txt2Width.Height * 3 + 10)
        SomeGraphics.DrawString("by over 50% - Download Now! at our website.", fFont10, fBrush, 5, txt2Width.Height * 4 + 10)

        SomeGraphics.DrawString("Group Text Messenger - Send SMS's to groups of people. Works on over 340", fFont10, fBrush, 5, txt2Width.Height * 5 + 10)
        SomeGraphics.DrawString("networks worldwide - Download Now! at our website.", fFont10, fBrush, 5, txt2Width.Height * 6 + 10)


        SomeGraphics.DrawString("Vortex - Intranet in a Box - Visit our website for more information.", fFont10, fBrush, 5, txt2Width.Height * 7 + 10)

        LinGra.Dispose()
        White.Dispose()
        SB.Dispose()
        MI.Dispose()
        SomeGraphics.Dispose()
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Form, logo and both panels all open the same page, matching their hand cursor.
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
