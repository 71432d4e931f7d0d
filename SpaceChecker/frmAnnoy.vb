Option Strict Off
Option Explicit On

''' <summary>
''' Shows a registration prompt under a painted banner. pnlTop's paint handler fills the panel with
''' a vertical gradient between the shared begin and end colours, frames it, and draws the title, a
''' large white "5" and "Register" with shared fonts and brush. The yes button opens the
''' registration form modally and then closes the prompt, while the no button closes it directly.
''' </summary>
Public Class frmAnnoy

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Same banner as the About form, with "Register" in place of the build line.
    ''' </summary>
    Private Sub pnlTop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlTop.Paint
        ' Drawing goes through a Graphics created from the panel rather than e.Graphics, so it is
        ' disposed below.
        Dim grfx As Graphics = Me.pnlTop.CreateGraphics

        ' X and Y both take the panel's Top, so the gradient meets the panel's corner only when
        ' Top is 0.
        Dim Rect As New RectangleF(Me.pnlTop.Top, Me.pnlTop.Top, Me.pnlTop.Width, Me.pnlTop.Height)

        grfx.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Dim LinGra As New Drawing2D.LinearGradientBrush(Rect, clrBeginGradient, clrEndGradient, Drawing2D.LinearGradientMode.Vertical)
        grfx.FillRectangle(LinGra, Rect)

        Dim ourSize As SizeF
        Dim ourSize2 As SizeF

        ourSize = grfx.MeasureString("Space Checker", fFont18)
        ourSize2 = grfx.MeasureString("5", fFont5)

        Dim whitePen As New Pen(Color.White)
        Dim darkPen As New Pen(Color.FromKnownColor(KnownColor.ControlDark))
        grfx.DrawRectangle(whitePen, Rect.Top + 1, Rect.Top + 1, Rect.Width, Rect.Height)
        grfx.DrawRectangle(darkPen, Rect.Top, Rect.Top, Rect.Width - 1, Rect.Height - 1)

        Dim p As New Point(CInt(ourSize.Width / 2), CInt(ourSize.Height))

        ' Only p.Y is used, centring the "5" on the title's bottom edge: a 28-high title and
        ' 40-high "5" give y 8.
        p.Offset(CInt(-ourSize2.Width / 2), CInt(-ourSize2.Height / 2))

        grfx.DrawString("5", fFont5, Brushes.White, CSng(ourSize.Width - 5), CSng(p.Y))

        ourSize2 = grfx.MeasureString("Register", fFont28)

        grfx.DrawString("Space Checker", fFont18, fBrush, 5, 10)
        ' Right-aligned, 7 pixels in from the right and top edges.
        grfx.DrawString("Register", fFont28, Brushes.SteelBlue, CSng(Rect.Width - ourSize2.Width - 7), CSng(7))

        LinGra.Dispose()
        whitePen.Dispose()
        darkPen.Dispose()
        grfx.Dispose()
    End Sub
    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        Dim dlgRegister As New frmRegister

        ' Blocks until the registration form closes; the prompt then closes whatever its result.
        dlgRegister.ShowDialog()

        Me.Close()

    End Sub
    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click

        Me.Close()

    End Sub

End Class
