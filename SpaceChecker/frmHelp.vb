' Paints a custom header on the help form's top panel: a vertical gradient, a two-tone border, the
' title "Space Checker" with a small "5" after it, and a right-aligned "Help". The same drawing
' runs on both the form's and the panel's Paint events.
Imports System.Drawing.Drawing2D

Public Class frmHelp
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmHelp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint, pnlTop.Paint
        Dim g As System.Drawing.Graphics
        Dim br As LinearGradientBrush
        Dim size_title As SizeF
        Dim size_main As SizeF
        Dim p As Pen
        Dim p2 As Pen
        Dim position As Point
        Dim OutRect As New System.Drawing.RectangleF

        ' Drawing targets pnlTop through a fresh Graphics, whichever control raised the event.
        g = pnlTop.CreateGraphics
        OutRect = New System.Drawing.RectangleF(pnlTop.Top, pnlTop.Top, pnlTop.Width, pnlTop.Height)
        With g
            .TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            br = New LinearGradientBrush(OutRect, clrBeginGradient, clrEndGradient, LinearGradientMode.Vertical)
            .FillRectangle(br, OutRect)
            size_title = .MeasureString("Space Checker", fFont18)
            size_main = .MeasureString("5", fFont5)
            p2 = New Pen(Color.White)
            p = New Pen(Color.FromKnownColor(KnownColor.ControlDark))
            .DrawRectangle(p2, (OutRect.Top + 1), (OutRect.Top + 1), OutRect.Width, OutRect.Height)
            .DrawRectangle(p, OutRect.Top, OutRect.Top, OutRect.Width - 1, OutRect.Height - 1)
            ' "5" sits at title height minus half its own height, e.g. title 30 and "5" 10 give Y
            ' = 25.
            position = New System.Drawing.Point(CInt(size_title.Width / 2), CInt((size_title.Height)))
            ' Only position.Y is used below.
            position.Offset(CInt(-size_main.Width / 2), CInt(-size_main.Height / 2))
            .DrawString("5", fFont5, Brushes.White, (size_title.Width - 5), position.Y)
            size_main = .MeasureString("Help", fFont28)
            .DrawString("Space Checker", fFont18, fBrush, 5, 10)
            ' Right-aligned: panel width minus measured "Help" width minus 7 pixels.
            .DrawString("Help", fFont28, Brushes.SteelBlue, (OutRect.Width - size_main.Width - 7), 7)
        End With
        ' Each paint creates these objects anew, so each is disposed here.
        br.Dispose()
        p.Dispose()
        p2.Dispose()
        g.Dispose()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
