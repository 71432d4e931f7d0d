Option Strict Off
Option Explicit On

Public Class frmAnnoy

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Same banner as the About form, with "Register" in place of the build line.
    ''' </summary>
    Private Sub pnlTop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlTop.Paint
        Dim MI As Graphics = Me.pnlTop.CreateGraphics

        Dim TotalRect As New RectangleF(Me.pnlTop.Top, Me.pnlTop.Top, Me.pnlTop.Width, Me.pnlTop.Height)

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
        MI.DrawRectangle(White, Rect.Top + 1, Rect.Top + 1, Rect.Width, Rect.Height)
        MI.DrawRectangle(SB, Rect.Top, Rect.Top, Rect.Width - 1, Rect.Height - 1)

        Dim Te As New Point(CInt(txt2Width.Width / 2), CInt(txt2Width.Height))

        Dim TP As Point = Te

        TP.Offset(CInt(-txt5Height.Width / 2), CInt(-txt5Height.Height / 2))

        MI.DrawString("5", fFont5, Brushes.White, CSng(txt2Width.Width - 5), CSng(TP.Y))

        txt5Height = MI.MeasureString("Register", fFont32)

        MI.DrawString("Space Checker", fFont18, fBrush, 5, 10)
        ' Right-aligned, 7 pixels in from the right and top edges.
        MI.DrawString("Register", fFont32, Brushes.SteelBlue, CSng(Rect.Width - txt5Height.Width - 7), CSng(7))

        LinGra.Dispose()
        White.Dispose()
        SB.Dispose()
        MI.Dispose()
    End Sub
    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        Dim F As New frmRegister

        ' Blocks until the registration form closes; the prompt then closes whatever its result.
        F.ShowDialog()

        Me.Close()

    End Sub
    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click

        Me.Close()

    End Sub

End Class
