''' <summary>
''' User control that draws a pie chart of the entries in its DataItemCollection over a gradient
''' background. Each entry gets a slice in proportion to its size out of the collection's TotalSize,
''' with a percentage label inside the circle and the folder name farther out. The Redraw event from
''' the collection and every resize both force an immediate full repaint. One constructor passes
''' drive and directory tables on to the base class, and MenuName and DisplayText both report "Pie
''' Chart".
''' </summary>
Public Class uctlPieChart

    Public Sub New(ByVal dtDrives As Drive.DriveDataTable, Optional ByVal dtDir As Drive.DirectoryDataTable = Nothing)
        MyBase.New(dtDrives, dtDir)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' These radii are fractions of the smaller side of the control: at 400x300 the pie is 180
    ''' across (radius 90), percentages sit at radius 75, inside the circle, and folder names at
    ''' radius 120, outside it.
    ''' </summary>
    Const dblPieDiameter As Double = 0.6
    Const dblPercentageRadius As Double = 0.25
    Const dblFolderNameRadius As Double = 0.4

    Const dblSpotHighlightX As Double = 0.2
    Const dblSpotHighlightY As Double = 0.2

    Const dblSpotHighlightSize As Double = 1

    Const intSpotHighlightSteps As Integer = 45

    ''' <summary>
    ''' Declared WithEvents so that the collection's Redraw event reaches the handler below.
    ''' </summary>
    Private WithEvents prpobjDataItems As New DataItemCollection()

    Public ReadOnly Property DataItems() As DataItemCollection
        Get
            Return prpobjDataItems
        End Get
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        ' A partial clip would repaint only part of the gradient and slices, so the whole control
        ' is invalidated instead, and the drawing happens on the full-size paint that follows.
        If e.ClipRectangle.Height < Me.Height Then
            Me.Invalidate()
            Return
        End If

        MyBase.OnPaint(e)

        ' The background and border are drawn through a separate Graphics object that is disposed
        ' before the pie is drawn on e.Graphics.
        Dim g As Graphics = Me.CreateGraphics()

        Dim rcArea As RectangleF

        ' At zero height the clip height takes the place of the control height for the background.
        If Me.Height = 0 Then
            rcArea = New RectangleF(0, 0, Me.Width, e.ClipRectangle.Height)
        Else
            rcArea = New RectangleF(0, 0, Me.Width, Me.Height)
        End If

        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        Dim lgb As New System.Drawing.Drawing2D.LinearGradientBrush(rcArea, clrBeginGradient, clrEndGradient, Drawing2D.LinearGradientMode.Vertical)
        g.FillRectangle(lgb, rcArea)

        Dim p As New Pen(Color.White)
        Dim p2 As New Pen(Color.FromKnownColor(KnownColor.ControlDark))
        g.DrawRectangle(p, rcArea.Top + 1, rcArea.Top + 1, rcArea.Width, rcArea.Height)
        g.DrawRectangle(p2, rcArea.Top, rcArea.Top, rcArea.Width - 1, rcArea.Height - 1)
        lgb.Dispose()
        p.Dispose()
        p2.Dispose()
        g.Dispose()

        ' With no items, the message is centred by moving the midpoint of the client area back by
        ' half the measured text size.
        If prpobjDataItems.Count = 0 Then

            Dim fnt As New Font("Tahoma", 14, FontStyle.Regular)
            Dim szText As SizeF = e.Graphics.MeasureString("No data to display.", fnt)
            Dim ptText As New Point(CInt(Me.ClientSize.Width / 2), CInt(Me.ClientSize.Height / 2))

            With ptText
                .Offset(-szText.Width / 2, -szText.Height / 2)
            End With
            e.Graphics.DrawString("No data to display.", fnt, fBrush, ptText.X, ptText.Y)
            fnt.Dispose()

            Return

        End If

        Dim grfx As Graphics = e.Graphics

        ' Nothing beyond the background is drawn when MaximumSize is zero.
        If prpobjDataItems.MaximumSize = 0 Then Return

        Dim intDiameter As Integer = Me.Width

        If Me.Height < intDiameter Then intDiameter = Me.Height

        Const intSteps As Integer = 360

        Dim intPieDiameter As Integer = CInt(dblPieDiameter * intDiameter)
        Dim dblPercentageRad As Double = dblPercentageRadius * intDiameter
        Dim dblFolderNameRad As Double = dblFolderNameRadius * intDiameter

        ' Base X and Y are the top-left corner of the circle's bounding box, which centres the
        ' circle in the control.
        Dim intBaseX As Integer = CInt((Me.Width - intPieDiameter) / 2)
        Dim intBaseY As Integer = CInt((Me.Height - intPieDiameter) / 2)

        Dim intCenterX As Integer = CInt(Me.Width / 2)
        Dim intCenterY As Integer = CInt(Me.Height / 2)

        ' Angle 0 points right, and because screen Y grows downward, increasing angles run
        ' clockwise.
        Dim dblAngleStart As Double = 0

        With grfx
            .FillEllipse(Brushes.LightSkyBlue, intBaseX, intBaseY, intPieDiameter, intPieDiameter)
            .DrawEllipse(Pens.DarkSlateBlue, intBaseX, intBaseY, intPieDiameter, intPieDiameter)
        End With

        Dim dblStepSize As Double = Math.PI * 2 / intSteps
        Dim dblAngleSize As Double
        Dim dblAngleMiddle As Double

        Dim objFormat As New StringFormat()
        objFormat.Alignment = StringAlignment.Center

        For Each objItem As DataItem In prpobjDataItems

            ' The step size times 360 is a full turn, so an item of 25 out of a total of 100 gets
            ' pi/2, a quarter of the circle.
            dblAngleSize = dblStepSize * 360 * (CSng(objItem.Size) / CSng(prpobjDataItems.TotalSize))
            dblAngleMiddle = dblAngleStart + dblAngleSize / 2

            With grfx
                ' The "0.00%" format multiplies by 100, so 0.25 prints as "25.00%". The centred
                ' StringFormat places each label horizontally around its point at the slice's
                ' middle angle.
                .DrawString(Format((CDbl(objItem.Size) / CDbl(prpobjDataItems.TotalSize)), "0.00%"), Me.Font, fBrush, intCenterX + CInt(Math.Cos(dblAngleMiddle) * dblPercentageRad), intCenterY + CInt(Math.Sin(dblAngleMiddle) * dblPercentageRad), objFormat)
                .DrawString(objItem.FolderName, Me.Font, fBrush, intCenterX + CInt(Math.Cos(dblAngleMiddle) * dblFolderNameRad), intCenterY + CInt(Math.Sin(dblAngleMiddle) * dblFolderNameRad), objFormat)
                ' Each slice draws only its closing edge, from the centre to the rim at its end
                ' angle.
                .DrawLine(Pens.DarkSlateBlue, intCenterX, intCenterY, intCenterX + CInt(Math.Cos(dblAngleStart + dblAngleSize) * intPieDiameter / 2), intCenterY + CInt(Math.Sin(dblAngleStart + dblAngleSize) * intPieDiameter / 2))
            End With

            dblAngleStart += dblAngleSize
        Next

    End Sub

    Private Sub prpobjDataItems_Redraw() Handles prpobjDataItems.Redraw

        ' Invalidate followed by Update makes the repaint happen at once instead of waiting for
        ' the next idle paint.
        Me.Invalidate()
        Me.Update()

    End Sub

    Private Sub uctlPieChart_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Every size and position in OnPaint depends on the control's size, so a resize repaints
        ' straight away.
        Me.Invalidate()
        Me.Update()

    End Sub

    Friend Overrides ReadOnly Property MenuName() As String
        Get
            Return "Pie Chart"
        End Get
    End Property

    Friend Overrides ReadOnly Property DisplayText() As String
        Get
            Return "Pie Chart"
        End Get
    End Property

End Class
