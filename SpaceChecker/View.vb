' Three WinForms views of drive and directory space: a base control holding the drive and
' directory tables, a bar chart, and a grid view. The bar chart listens for directory rows
' changing and turns each row into a DataItem in its collection. The collection's Redraw event
' makes the chart repaint at once, and OnPaint draws a scale plus one labelled bar per item. The
' grid view binds the same tables to two Janus GridEX grids and picks an icon image for each
' record row.
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Drawing.Text
Imports Janus.Windows.GridEX
Imports System.Resources
Imports System.ComponentModel

Public Class uctlBarChart
    ''' <summary>
    ''' Declared WithEvents so that prpobjDataItems_Redraw receives the collection's Redraw event.
    ''' </summary>
    Private WithEvents prpobjDataItems As New DataItemCollection

    Public Sub New(ByVal dtDrives As Drive.DriveDataTable, Optional ByVal dtDir As Drive.DirectoryDataTable = Nothing)
        MyBase.New(dtDrives, dtDir)
        InitializeComponent()

        If Not prpdtDir Is Nothing Then
            ' Only the table-taking constructor subscribes, so the designer constructor builds a
            ' chart that never receives rows.
            AddHandler prpdtDir.DirectoryRowChanged, AddressOf dtDir_DirectoryRowChanged
        End If
    End Sub
    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub dtDir_DirectoryRowChanged(ByVal sender As Object, ByVal e As Drive.DirectoryRowChangeEvent)
        Dim strFolderName As String = e.Row.DirLocation
        ' The percentage text is cut at the first "%" and scaled to a fraction, e.g. "45.5%" gives
        ' "45.5" and then 0.455.
        Dim dblPercentage As Double = CDbl((e.Row.PercentUsed.Split("%"c))(0)) / 100
        ' Bytes become whole megabytes, e.g. 5,242,880 / 1,048,576 = 5, and CLng rounds any
        ' fraction.
        Dim lngSize As Long = CLng(e.Row.bytes / (1024 * 1024))
        prpobjDataItems.Add(strFolderName, dblPercentage, lngSize)
    End Sub

    Public ReadOnly Property DataItems() As DataItemCollection
        Get
            Return Me.prpobjDataItems
        End Get
    End Property

    Const intFolderNameLeft As Integer = 1
    Const intBarLeft As Integer = 150
    Const intBarRightMargin As Integer = 20
    Const intPercentageLeft As Integer = 152
    Const intScaleLabelTop As Integer = 1
    Const intScaleLineTop As Integer = 20
    Const intScaleLineMinimumSpacing As Integer = 50

    Protected Overloads Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' A partial repaint is turned into a full one, so every paint that draws covers the
        ' control's whole height.
        If e.ClipRectangle.Height < Me.Height Then
            Me.Invalidate()
        Else
            MyBase.OnPaint(e)
            ' Draw control border, on the paint's own Graphics: it covers only the area this paint
            ' redraws, so rows drawn before, outside that area, stay on the screen.
            Dim r As RectangleF
            ' A zero-high control borrows the clip height for the gradient rectangle.
            If Me.Height = 0 Then
                r = New RectangleF(0, 0, Me.Width, e.ClipRectangle.Height)
            Else
                r = New RectangleF(0, 0, Me.Width, Me.Height)
            End If
            e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias
            Dim br As New LinearGradientBrush(r, clrBeginGradient, clrEndGradient, LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(br, r)
            Dim p As Pen
            Dim p2 As New Pen(Color.White)
            p = New Pen(Color.FromKnownColor(KnownColor.ControlDark))
            ' A white rectangle one pixel down and right sits under the ControlDark one, giving an
            ' edge with a light inner line.
            e.Graphics.DrawRectangle(p2, r.Top + 1, r.Top + 1, r.Width, r.Height)
            e.Graphics.DrawRectangle(p, r.Top, r.Top, r.Width - 1, r.Height - 1)
            br.Dispose()
            p.Dispose()
            p2.Dispose()

            If prpobjDataItems.Count = 0 Then
                ' Draw a message that says, "No Data"
                Dim fnt As New Font("Tahoma", 14, FontStyle.Regular)
                Dim szMessageSize As SizeF = e.Graphics.MeasureString("No data to display.", fnt)
                ' The message is centred by starting at the client centre and moving back by half
                ' its measured size.
                Dim ptMessageStart As Point = New Point(Me.ClientSize.Width / 2, Me.ClientSize.Height / 2)
                ptMessageStart.Offset(-szMessageSize.Width / 2, -szMessageSize.Height / 2)
                e.Graphics.DrawString("No data to display.", fnt, fBrush, ptMessageStart.X, ptMessageStart.Y)
                fnt.Dispose()
            Else
                Dim g As Graphics = e.Graphics
                Dim dataMax As Long = prpobjDataItems.MaximumSize

                ' With no size to scale against, nothing is drawn, which also keeps the division
                ' by dataMax from running with zero.
                If dataMax <> 0 Then
                    ' Draw the scale.
                    Dim intAreaRight As Integer = Me.Width - 1 - intBarRightMargin
                    Dim dblMaxWidth As Double = intAreaRight - intBarLeft

                    ' Example: Width 500 gives intAreaRight 479 and dblMaxWidth 329, so a dataMax
                    ' of 2000 gives about 0.1645 pixels per unit.
                    Dim dblPixelsPerUnit As Double = dblMaxWidth / dataMax
                    ' Spacing starts at one unit's width and is grown by 10% steps, so it ends
                    ' between 50 and 55 pixels (0.1645 needs about 60 steps).
                    Dim dblPixelSpacing As Double = dblPixelsPerUnit

                    ' Reduce the number of line-labels until they're no closer than nn pixels.
                    ' A control too narrow for a bar area (171 px or less) gives no spacing to grow.
                    Do While dblPixelSpacing > 0 AndAlso dblPixelSpacing < intScaleLineMinimumSpacing
                        dblPixelSpacing = dblPixelSpacing * 1.1
                    Loop

                    Dim x As Integer = intBarLeft
                    ' If the bar area has no width, intAreaRight is not beyond intBarLeft, so this
                    ' loop does not run even with zero spacing.
                    Do While x < intAreaRight
                        ' The pixel offset is turned back into a size, e.g. x = 200 gives 50 /
                        ' 0.1645, about 304.
                        Dim intSize As Integer = (x - intBarLeft) / dblPixelsPerUnit

                        ' Draw the label.
                        Dim sf As New StringFormat
                        sf.Alignment = StringAlignment.Center

                        ' Sizes are megabytes as added by the row handler, so above 1024 a label
                        ' shows size / 1024, e.g. 304 becomes "0.30GB".
                        If dataMax > 1024 Then
                            ' Display in GigaBytes
                            g.DrawString(Format(intSize / 1024, "0.00") & "GB", Me.Font, fBrush, x, intScaleLabelTop + Me.AutoScrollPosition.Y, sf)
                        Else
                            ' Display in MBytes
                            g.DrawString(Format(intSize, "0") & "MB", Me.Font, fBrush, x, intScaleLabelTop + Me.AutoScrollPosition.Y, sf)
                        End If
                        ' Draw the scale line.
                        g.DrawLine(Pens.PowderBlue, x, intScaleLineTop + Me.AutoScrollPosition.Y, x, e.ClipRectangle.Height - 2)
                        x += CInt(dblPixelSpacing)
                    Loop

                    ' Rows start 3 pixels below the scale line's top, and AutoScrollPosition.Y
                    ' moves all content up as the control scrolls.
                    Dim intPos As Integer = 0 + intScaleLineTop + 3 + Me.AutoScrollPosition.Y
                    Dim sf2 As New StringFormat
                    sf2.Trimming = StringTrimming.EllipsisCharacter
                    ' A row keeps the divider an earlier paint gave it; only rows without one get one.
                    Dim intRow As Integer = 0
                    For Each objItem As DataItem In prpobjDataItems
                        ' Draw the row label
                        g.DrawString(objItem.FolderName, Me.Font, fBrush, New RectangleF(intFolderNameLeft, intPos, intBarLeft - intFolderNameLeft, intBarHeight), sf2)
                        ' Draw the Bar
                        Dim intBarWidth As Integer = (objItem.Size * dblPixelsPerUnit)

                        With g
                            .FillRectangle(Brushes.LightSkyBlue, intBarLeft, intPos, intBarWidth, intBarHeight)
                            .DrawRectangle(Pens.DarkSlateBlue, intBarLeft, intPos, intBarWidth, intBarHeight)
                            ' Draw the percentage
                            Dim strPercentage As String = Format(objItem.Percentage, "0.00%")
                            Dim text_size As SizeF = .MeasureString(strPercentage, Me.Font)
                            ' intPercentageLeft is 2 pixels inside the bar, so a wider text moves
                            ' to intBarWidth + 153, just past the bar's right end at 150 +
                            ' intBarWidth.
                            If text_size.Width > intBarWidth Then
                                ' Not enough room for text inside Bar: print just right of it.
                                .DrawString(strPercentage, Me.Font, fBrush, intBarWidth + intPercentageLeft + 1, intPos + 1)
                            Else
                                ' There is room inside Bar: print there.
                                .DrawString(strPercentage, Me.Font, fBrush, intPercentageLeft, intPos + 1)
                            End If
                        End With

                        ' A divider is added only when the control count does not reach past this
                        ' row's index, so each paint adds only the dividers that earlier paints
                        ' have not.
                        If Me.Controls.Count <= intRow Then
                            Dim lblDivider As New Label
                            With lblDivider
                                .Top = intPos
                                .Width = 1
                                .BackColor = clrEndGradient
                            End With
                            Me.Controls.Add(lblDivider)
                        End If
                        intRow += 1

                        ' Each row takes 15 + 3 = 18 pixels.
                        intPos += intBarHeight + intBarVerticalMargin
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Invalidate followed by Update paints right away, so each added item appears without waiting
    ''' for the message queue.
    ''' </summary>
    Private Sub prpobjDataItems_Redraw() Handles prpobjDataItems.Redraw
        Me.Invalidate()
        Me.Update()
    End Sub

    ''' <summary>
    ''' The scale and bar widths come from Width, so any resize needs a full repaint.
    ''' </summary>
    Private Sub uctlBarChart_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Invalidate()
    End Sub

#Region " Draw Bar "
    ''' <summary>
    ''' Row height and gap used for every bar row in OnPaint.
    ''' </summary>
    Const intBarHeight As Integer = 15
    Const intBarVerticalMargin As Integer = 3

    Const dblSpotHighlightX As Double = 0.2
    Const dblSpotHighlightY As Double = 0.2
    Const dblSpotHighlightSize As Double = 1.0
    Const intSpotHighlightSteps As Integer = 45

#End Region

#Region " Properties "
    ''' <summary>
    ''' Both names override the base placeholders and give this view's title.
    ''' </summary>
    Friend Overrides ReadOnly Property MenuName() As String
        Get
            Return "Bar Chart"
        End Get
    End Property

    Friend Overrides ReadOnly Property DisplayText() As String
        Get
            Return "Bar Chart"
        End Get
    End Property
#End Region

End Class

Public Class uctlGridView

    Public Sub New(ByVal dtDrives As Drive.DriveDataTable, Optional ByVal dtDir As Drive.DirectoryDataTable = Nothing)
        MyBase.New(dtDrives, dtDir)
        InitializeComponent()
        ' The drive table always goes to GridEX2, and GridEX1 gets the directory table only when
        ' one is passed.
        GridEX2.DataSource = dtDrives
        If Not dtDir Is Nothing Then
            GridEX1.DataSource = dtDir
        End If
    End Sub
    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub GridEX1_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridEX1.FormattingRow
        ' Only data records get an icon, and other row types are left as they are.
        If e.Row.RowType = RowType.Record Then
            Select Case e.Row.Cells("icon").Value
                ' The icon values 0 and 1 pick the image of the same index, and any other value
                ' picks image 2.
                Case 0
                    e.Row.Cells("icon").ImageIndex = 0
                Case 1
                    e.Row.Cells("icon").ImageIndex = 1
                Case Else
                    e.Row.Cells("icon").ImageIndex = 2
            End Select
        End If
    End Sub
#Region " Properties "
    Friend Overrides ReadOnly Property MenuName() As String
        Get
            Return "Detailed View"
        End Get
    End Property

    Friend Overrides ReadOnly Property DisplayText() As String
        Get
            Return "Detailed View"
        End Get
    End Property
#End Region

End Class

'This base class should not be instantiated directly.
Public Class uctlViewBase
    ''' <summary>
    ''' These fields are Protected and WithEvents so that descendants share the tables, e.g. the bar
    ''' chart attaches its handler to prpdtDir.
    ''' </summary>
    Protected WithEvents prpdtDrives As Drive.DriveDataTable
    Protected WithEvents prpdtDir As Drive.DirectoryDataTable

    Public Sub New(ByVal dtDrives As Drive.DriveDataTable, Optional ByVal dtDir As Drive.DirectoryDataTable = Nothing)
        MyBase.New()
        InitializeComponent()
        prpdtDrives = dtDrives
        prpdtDir = dtDir
    End Sub
    ''' <summary>
    ''' This constructor leaves both tables Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Properties "
    ''' <summary>
    ''' This placeholder text is shown for any descendant that does not override it; the bar chart
    ''' and grid view both override it.
    ''' </summary>
    Friend Overridable ReadOnly Property MenuName() As String
        Get
            Return "Must implement!"
        End Get
    End Property

    Friend Overridable ReadOnly Property DisplayText() As String
        Get
            Return "Must implement!"
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The base version does nothing, so callers can call ClearItems on any view.
    ''' </summary>
    Friend Overridable Sub ClearItems()
        'We implement this here so that it is not necessary to implement it in every decendaent.
        'Implement this in every decendant that will allow clearing the items.
    End Sub

End Class
