' Steps form that paints a header with the product title, a raised "5" and a build line taken from
' OurVersion. Its check box stores the "ShowSteps" value that frmSplash reads, which controls
' whether this form is opened again. The close button only closes the form.
Imports System.Drawing.Drawing2D

Public Class frmSteps

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Handles both the form's and the panel's Paint, so the panel header is redrawn whenever
    ''' either one repaints.
    ''' </summary>
    Private Sub frmSteps_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint, pnlAbout.Paint
        Dim grfx As Graphics = Me.pnlAbout.CreateGraphics()
        Dim p As Point

        Dim r As New RectangleF(Me.pnlAbout.Top, Me.pnlAbout.Top, Me.pnlAbout.Width, Me.pnlAbout.Height)

        grfx.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim myBrush As New LinearGradientBrush(r, clrBeginGradient, clrEndGradient, LinearGradientMode.Vertical)
        grfx.FillRectangle(myBrush, r)

        Dim ourSize, OurSize2 As New SizeF

        ourSize = grfx.MeasureString("Space Checker", fFont18)
        OurSize2 = grfx.MeasureString("5", fFont5)

        Dim p2 As New Pen(Color.White)
        Dim p3 As New Pen(Color.FromKnownColor(KnownColor.ControlDark))

        grfx.DrawRectangle(p2, r.Top + 1, r.Top + 1, r.Width, r.Height)
        grfx.DrawRectangle(p3, r.Top, r.Top, r.Width - 1, r.Height - 1)

        ' The "5" is placed from the title's measured size: with a title 30 high and a "5" 12
        ' high, p.Y becomes 30 - 6 = 24. The X worked out here is not used, because the "5" is
        ' drawn at the title width minus 5.
        p.X = CInt(ourSize.Width / 2)
        p.Y = CInt(ourSize.Height)

        With p
            .Offset(-OurSize2.Width / 2, -OurSize2.Height / 2)
        End With

        ' The "5" is drawn next to the right end of the title, with its top at the offset Y worked
        ' out above.
        grfx.DrawString("5", fFont5, Brushes.White, ourSize.Width - 5, p.Y)
        OurSize2 = grfx.MeasureString("Build " & OurVersion, fFont07)

        ' This centres the build line under the middle of the title: with a title 200 wide and
        ' build text 80 wide, X = 100 - 40 = 60, and Y is the title height plus 10, minus half the
        ' build text height.
        p.X = CInt(ourSize.Width / 2)
        p.Y = CInt(ourSize.Height + 10)

        With p
            .Offset(-OurSize2.Width / 2, -OurSize2.Height / 2)
        End With

        grfx.DrawString("Space Checker", fFont18, fBrush, 5, 10)
        grfx.DrawString("Build " & OurVersion, fFont07, fBrush, p.X, p.Y)

        myBrush.Dispose()
        p2.Dispose()
        p3.Dispose()
        grfx.Dispose()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cbxShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxShow.CheckedChanged
        ' A checked box means "don't show again", so it stores "No"; clearing it stores "Yes".
        If Me.cbxShow.Checked = False Then
            SaveSetting("Space Checker 5", "Main", "ShowSteps", "Yes")
        Else
            SaveSetting("Space Checker 5", "Main", "ShowSteps", "No")
        End If

    End Sub
End Class
