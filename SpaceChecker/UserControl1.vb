Option Strict On

''' <summary>
''' A space computation
''' </summary>
Partial Public Class UserControl1
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Constants "

    Private Const intFolderNameLeft = 1
    Private Const intBarLeft = 150
    Private Const intBarRightMargin = 20
    Private Const intPercentageLeft = 152
    Private Const intScaleLabelTop = 1
    Private Const intScaleLineTop = 20
    Private Const intScaleLineMinimumSpacing = 50
    Private Const intBarHeight = 15
    Private Const intBarVerticalMargin = 3
    Private Const dblSpotHighlightX = 0.2
    Private Const dblSpotHighlightY = 0.2
    Private Const dblSpotHighlightSize = 1.0
    Private Const intSpotHighlightSteps = 45
#End Region

#Region " Win API Declarations "

#End Region

#Region " Colors "
    Private clrBackground As Color = Color.FromArgb(107, 146, 255)
    Private clrSpotHighlight As Color = Color.White
#End Region

#Region " Subs and functions "

#End Region

#Region " Variables "

    ''' <summary>
    ''' The data item collection.
    ''' </summary>
    Private WithEvents prpobjDataItems As New DataItemCollection
    Private intDemoSize As Int32 = 10

#End Region

#Region " Properties "

    ''' <summary>
    ''' Returns the data item collection
    ''' </summary>
    Public ReadOnly Property DataItems As DataItemCollection
        Get
            Return prpobjDataItems
        End Get
    End Property

#End Region

#Region " Events "

    ''' <summary>
    ''' <see cref="System.Windows.Forms.Control.OnPaint"/>
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        MyBase.OnPaint(e)

        Dim g As Graphics
        Dim brs As Brush

        ' With no items nothing is painted, not even the background.
        If prpobjDataItems.Count = 0 Then Exit Sub

        g = e.Graphics

        ' Make background
        brs = New SolidBrush(clrBackground)

        g.FillRectangle(brs, e.ClipRectangle)
        brs.Dispose()

        ' Add spotlight
        For i As Int32 = intSpotHighlightSteps To 1 Step -1
            brs = New SolidBrush(Color.FromArgb(6, clrSpotHighlight))
            ' Each of the 45 passes draws a smaller circle at alpha 6 centred at 20% of width and
            ' height, so the overlaps brighten toward the centre; the largest spans the full
            ' control width.
            Dim intSpotSize As Int32 = CInt((dblSpotHighlightSize * Me.Width) * (i / intSpotHighlightSteps))
            Dim intLeft As Int32 = CInt((dblSpotHighlightX * Me.Width) - (intSpotSize / 2))
            Dim intTop As Int32 = CInt((dblSpotHighlightY * Me.Height) - (intSpotSize / 2))
            g.FillEllipse(brs, intLeft, intTop, intSpotSize, intSpotSize)
            brs.Dispose()
        Next

        ' The scale divides by MaximumSize, so with a zero maximum only the background and
        ' spotlight are drawn.
        If prpobjDataItems.MaximumSize = 0 Then Exit Sub

        ' Make grid
        '   Compute grid scale
        Dim intRight As Int32 = Me.Width - 1 - intBarRightMargin
        ' Pixels per size unit across the bar area; a 328 px wide control gives a right edge of 307,
        ' so 157 px over a maximum of 100 is 1.57 px per unit.
        Dim dblScaleFactor As Double = CDbl(intRight - intBarLeft) / prpobjDataItems.MaximumSize
        Dim dblScaleFactorLabels As Double = dblScaleFactor
        ' The label step grows by 10% until grid lines are at least 50 px apart; at 20 px per unit
        ' it takes ten passes to reach about 51.9 px. A control too narrow for a bar area (171 px
        ' or less) gives no step to grow.
        Do While dblScaleFactorLabels > 0 AndAlso dblScaleFactorLabels < intScaleLineMinimumSpacing
            dblScaleFactorLabels *= 1.1
        Loop
        Dim intX As Int32 = intBarLeft
        Dim intSize As Int32
        Do While intX < intRight
            Dim fmtScaleLabel As New StringFormat

            fmtScaleLabel.Alignment = StringAlignment.Center

            ' Converts the pixel offset back to a size for the label, so the first grid line at
            ' intBarLeft always reads zero.
            intSize = CInt((intX - intBarLeft) / dblScaleFactor)

            g.DrawString(Format(intSize, "0.00") & "MB", Me.Font, Brushes.Black, intX, intScaleLabelTop, fmtScaleLabel)
            g.DrawLine(Pens.PowderBlue, intX, intScaleLineTop, intX, Me.Height)

            intX += CInt(dblScaleFactorLabels)
        Loop

        Dim intY As Int32 = intScaleLineTop + intBarVerticalMargin
        ' A row keeps the divider an earlier paint gave it; only rows without one get one.
        Dim intRow As Int32 = 0

        For Each itmCurrent As DataItem In prpobjDataItems

            ' Make folder name
            g.DrawString(itmCurrent.FolderName, Me.Font, Brushes.Black, intFolderNameLeft, intY)

            ' Make percentage bar
            intSize = CInt(itmCurrent.Size * dblScaleFactor)

            With g
                .FillRectangle(Brushes.LightBlue, intBarLeft, intY, intSize, intBarHeight)
                .DrawRectangle(Pens.Blue, intBarLeft, intY, intSize, intBarHeight)

                ' Make percentage
                .DrawString(Format(itmCurrent.Percentage, "0.00%"), Me.Font, Brushes.Black, intPercentageLeft, CInt(intY + 1))
            End With

            ' Add divider
            If Me.Controls.Count <= intRow Then
                Dim lblDivider As New Label
                With lblDivider
                    .Top = intY
                    .Width = 1
                    .BackColor = clrBackground
                End With

                Me.Controls.Add(lblDivider)
            End If
            intRow += 1

            ' Each row takes 18 px: a 15 px bar plus a 3 px gap.
            intY += (intBarHeight + intBarVerticalMargin)

            ' The check comes after advancing, so the last row drawn may be partly clipped.
            If intY > Me.Height Then Exit Sub
        Next
    End Sub

    Private Sub prpobjDataItems_Redraw() Handles prpobjDataItems.Redraw
        ' Update after Invalidate makes the repaint happen at once.
        Me.Invalidate()
        Me.Update()
    End Sub

    Private Sub UserControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        prpobjDataItems.Add("C:\Test " & CStr(intDemoSize), 0.34, intDemoSize)
        intDemoSize += CInt(Rnd() * 15)
    End Sub
#End Region
End Class
