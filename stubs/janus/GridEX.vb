' A small replacement for the Janus GridEX grid control, with only the members Space Checker uses:
' a read-only grid that shows the rows of a DataTable in the columns of its current layout, drawn
' by a WinForms ListView in Details view.

Imports System.ComponentModel

Namespace Janus.Windows.GridEX

    ''' <summary>
    ''' Stands in for the grid by filling a docked ListView. Setting DataSource or calling EndInit
    ''' reads the current layout's column XML and image stream, rebuilds the headers and refills the
    ''' items. RowChanged, RowDeleted and TableCleared on the bound DataTable only refill the items.
    ''' Each row that is not deleted first becomes a GridEXRow keyed by column Key. FormattingRow
    ''' lets handlers change its cells, and only then are cell texts and images taken from it.
    ''' </summary>
    Public Class GridEX
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>Raised for each record row as it is shown.</summary>
        Public Event FormattingRow(sender As Object, e As RowLoadEventArgs)

        ''' <summary>
        ''' AllowEdit, GroupByBoxVisible, ThemedAreas, GridLineColor and the control styles are only
        ''' stored and never read here. So this stub shows no group-by box and edits no cell,
        ''' whatever they hold, unlike Janus GridEX, which acts on them.
        ''' </summary>
        Public Property AllowEdit As InheritableBoolean
        Public Property AlternatingColors As Boolean
        Public ReadOnly Property AlternatingRowFormatStyle As New GridEXFormatStyle
        Public Property ColumnAutoResize As Boolean
        Public ReadOnly Property ControlStyle As New GridEXControlStyle
        Public ReadOnly Property EditorsControlStyle As New GridEXControlStyle
        Public Property GridLineColor As Color
        Public Property GroupByBoxVisible As Boolean
        Public Property ThemedAreas As ThemedArea
        Public Property ImageSource As ImageSource
        Public Property DesignTimeLayout As GridEXLayout
        Public ReadOnly Property Layouts As New List(Of GridEXLayout)

        Public Property GridLineStyle As GridLineStyle
            Get
                Return If(list.GridLines, GridLineStyle.Solid, GridLineStyle.None)
            End Get
            Set(value As GridLineStyle)
                list.GridLines = (value = GridLineStyle.Solid)
            End Set
        End Property

        ''' <summary>The DataTable whose rows are shown, kept up as rows are added or cleared.</summary>
        Public Property DataSource As Object
            Get
                Return table
            End Get
            Set(value As Object)
                If table IsNot Nothing Then
                    RemoveHandler table.RowChanged, AddressOf TableChanged
                    RemoveHandler table.RowDeleted, AddressOf TableChanged
                    RemoveHandler table.TableCleared, AddressOf TableChanged
                End If
                table = TryCast(value, DataTable)
                If table IsNot Nothing Then
                    AddHandler table.RowChanged, AddressOf TableChanged
                    AddHandler table.RowDeleted, AddressOf TableChanged
                    AddHandler table.TableCleared, AddressOf TableChanged
                End If
                Rebuild()
            End Set
        End Property

        Private Class Column
            Public Caption, DataMember, Key, FormatString As String
            Public Position, Width As Integer
            Public IsImage As Boolean
        End Class

        Private ReadOnly list As New ListView With {.View = View.Details, .Dock = DockStyle.Fill,
            .FullRowSelect = True, .HideSelection = False, .MultiSelect = False,
            .HeaderStyle = ColumnHeaderStyle.Nonclickable}
        Private ReadOnly images As New ImageList
        Private columns As New List(Of Column)
        Private table As DataTable

        Public Sub New()
            Controls.Add(list)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Rebuild()
        End Sub

        ''' <summary>The layout marked current, else the design-time one.</summary>
        Private Function CurrentLayout() As GridEXLayout
            For Each candidate In Layouts
                If candidate.IsCurrentLayout Then Return candidate
            Next
            Return DesignTimeLayout
        End Function

        ''' <summary>Reads the columns and the image list of the current layout.</summary>
        Private Sub ReadLayout()
            columns = New List(Of Column)
            images.Images.Clear()
            Dim current = CurrentLayout()
            If current Is Nothing OrElse String.IsNullOrEmpty(current.LayoutString) Then Return
            For Each ref In current.LayoutReferences
                If TypeOf ref.Value Is ImageListStreamer Then images.ImageStream = CType(ref.Value, ImageListStreamer)
            Next
            Dim doc As New XmlDocument
            doc.LoadXml(current.LayoutString)
            For Each node As XmlNode In doc.SelectNodes("/GridEXLayoutData/RootTable/Columns/*")
                Dim text = Function(name As String) If(node.SelectSingleNode(name)?.InnerText, "")
                columns.Add(New Column With {.Caption = text("Caption"), .DataMember = text("DataMember"),
                    .Key = text("Key"), .FormatString = text("FormatString"), .IsImage = text("ColumnType") = "Image",
                    .Position = Val(text("Position")), .Width = Val(text("Width"))})
            Next
            columns.Sort(Function(a, b) a.Position.CompareTo(b.Position))
            list.SmallImageList = If(columns.Exists(Function(c) c.IsImage), images, Nothing)
        End Sub

        ''' <summary>Shows the current layout's columns and all the rows again.</summary>
        Private Sub Rebuild()
            ReadLayout()
            list.BeginUpdate()
            list.Columns.Clear()
            For Each col In columns
                list.Columns.Add(col.Caption, col.Width)
            Next
            FitColumns()
            list.EndUpdate()
            ShowRows()
        End Sub

        ''' <summary>Shows the table's rows again, raising FormattingRow for each.</summary>
        Private Sub ShowRows()
            list.BeginUpdate()
            list.Items.Clear()
            If table IsNot Nothing Then
                For Each row As DataRow In table.Rows
                    If row.RowState <> DataRowState.Deleted Then list.Items.Add(MakeItem(row, list.Items.Count))
                Next
            End If
            list.EndUpdate()
        End Sub

        Private Function MakeItem(row As DataRow, index As Integer) As ListViewItem
            Dim gridRow As New GridEXRow
            For Each col In columns
                Dim value = If(row.Table.Columns.Contains(col.DataMember), row(col.DataMember), Nothing)
                gridRow.Cells(col.Key) = New GridEXCell With {.Value = value}
            Next
            RaiseEvent FormattingRow(Me, New RowLoadEventArgs(gridRow))
            Dim item As New ListViewItem
            For i = 0 To columns.Count - 1
                Dim cell = gridRow.Cells(columns(i).Key)
                Dim text = If(columns(i).IsImage, "", FormatValue(cell.Value, columns(i).FormatString))
                If i = 0 Then item.Text = text Else item.SubItems.Add(text)
                If columns(i).IsImage AndAlso cell.ImageIndex < images.Images.Count Then item.ImageIndex = cell.ImageIndex
            Next
            If AlternatingColors AndAlso index Mod 2 = 1 AndAlso Not AlternatingRowFormatStyle.BackColor.IsEmpty Then
                item.BackColor = AlternatingRowFormatStyle.BackColor
            End If
            Return item
        End Function

        ''' <summary>A number is formatted with the column's FormatString ("Percent" is "P"); other values are shown as they are.</summary>
        Private Shared Function FormatValue(value As Object, format As String) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If format <> "" AndAlso TypeOf value Is IFormattable Then
                Return CType(value, IFormattable).ToString(If(format = "Percent", "P", format), Nothing)
            End If
            Return value.ToString()
        End Function

        Private Sub TableChanged(sender As Object, e As EventArgs)
            ShowRows()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            FitColumns()
        End Sub

        ''' <summary>With ColumnAutoResize, stretches the layout's column widths to fill the width.</summary>
        Private Sub FitColumns()
            Dim total = 0
            For Each col In columns
                total += col.Width
            Next
            If Not ColumnAutoResize OrElse total = 0 OrElse list.Columns.Count <> columns.Count Then Return
            Dim room = ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 4
            For i = 0 To columns.Count - 1
                list.Columns(i).Width = Math.Max(10, columns(i).Width * room \ total)
            Next
        End Sub

    End Class

End Namespace
