' A small replacement for the Janus GridEX grid control, with only the members Space Checker uses:
' the layout, style, row and cell types and the enums its designer code sets.

Namespace Janus.Windows.GridEX

    Public Enum InheritableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum ButtonAppearance
        Regular
    End Enum

    Public Enum GridLineStyle
        None
        Solid
    End Enum

    Public Enum ImageSource
        InternalImageList
    End Enum

    Public Enum RowType
        Record
    End Enum

    <Flags()> Public Enum ThemedArea
        None = 0
        ScrollBars = 1
        EditControls = 2
        TreeGliphs = 4
        ControlBorder = 8
        Cards = 16
    End Enum

    Public Class GridEXControlStyle
        Public Property ButtonAppearance As ButtonAppearance
    End Class

    Public Class GridEXFormatStyle
        Public Property BackColor As Color = Color.Empty
    End Class

    ''' <summary>A saved layout; LayoutString is the GridEXLayoutData XML that names the columns.</summary>
    Public Class GridEXLayout
        Public Property Description As String
        Public Property IsCurrentLayout As Boolean
        Public Property Key As String
        Public Property LayoutString As String
        Public ReadOnly Property LayoutReferences As New List(Of Janus.Windows.Common.Layouts.JanusLayoutReference)
    End Class

    Public Class GridEXCell
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1
    End Class

    ''' <summary>A shown row; Cells are looked up by column key without regard to case.</summary>
    Public Class GridEXRow
        Public Property RowType As RowType = RowType.Record
        Public ReadOnly Property Cells As New Dictionary(Of String, GridEXCell)(StringComparer.OrdinalIgnoreCase)
    End Class

    Public Class RowLoadEventArgs
        Inherits EventArgs
        Public Sub New(row As GridEXRow)
            Me.Row = row
        End Sub
        Public ReadOnly Property Row As GridEXRow
    End Class

End Namespace

Namespace Janus.Windows.Common.Layouts

    ''' <summary>An object a layout string refers to by key, such as the image list's stream.</summary>
    Public Class JanusLayoutReference
        Public Sub New(key As String, value As Object)
            Me.Key = key
            Me.Value = value
        End Sub
        Public ReadOnly Property Key As String
        Public ReadOnly Property Value As Object
    End Class

End Namespace
