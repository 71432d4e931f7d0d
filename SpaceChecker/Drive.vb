''' <summary>
''' The typed data set behind the views, hand-written in the shape the data-set designer gives:
''' DriveDataTable holds a row per drive picked, DirectoryDataTable a row per folder a scan
''' measured. Column names are the ones the grids' layouts bind.
''' </summary>
Public Class Drive
    Inherits DataSet

    ''' <summary>
    ''' GetDrive adds a row only when no existing row has the same DriveLetter. DriveSize and
    ''' DriveFreeSpace hold gigabytes, and the percentages are text ending in "%".
    ''' </summary>
    Public Class DriveDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Drive")
            Columns.Add("DriveLetter", GetType(String))
            Columns.Add("VolName", GetType(String))
            Columns.Add("DriveSize", GetType(Double))
            Columns.Add("DriveFreeSpace", GetType(Double))
            Columns.Add("PercentUsed", GetType(String))
            Columns.Add("PercentFree", GetType(String))
        End Sub

        ''' <summary>
        ''' The arguments must follow the column order set in New. Rows.Add builds the row through
        ''' NewRowFromBuilder, so the row is a DriveRow.
        ''' </summary>
        Public Sub AddDriveRow(ByVal DriveLetter As String, ByVal VolName As String, ByVal DriveSize As Double, ByVal DriveFreeSpace As Double, ByVal PercentUsed As String, ByVal PercentFree As String)
            Rows.Add(DriveLetter, VolName, DriveSize, DriveFreeSpace, PercentUsed, PercentFree)
        End Sub

        ''' <summary>
        ''' GetRowType and NewRowFromBuilder together make each row a DriveRow. This is what lets
        ''' GetDrive loop over Rows as Drive.DriveRow without a failing cast.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(DriveRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New DriveRow(builder)
        End Function
    End Class

    Public Class DriveRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public ReadOnly Property DriveLetter() As String
            Get
                Return CStr(Me("DriveLetter"))
            End Get
        End Property
    End Class

    Public Class DirectoryDataTable
        Inherits DataTable

        ''' <summary>Raised as each row is added, on the thread that adds it.</summary>
        Public Event DirectoryRowChanged(ByVal sender As Object, ByVal e As DirectoryRowChangeEvent)

        Public Sub New()
            MyBase.New("Directory")
            ' addDirectoryRow passes 0 for a subfolder, 1 for the files in the scanned folder
            ' itself and 2 for the Total row.
            Columns.Add("icon", GetType(Integer))
            Columns.Add("DirLocation", GetType(String))
            ' Size is display text such as "1.50 GB". The raw count in bytes is what the pie chart
            ' sorts on ("bytes DESC") and compares against the 5% cut-off.
            Columns.Add("Size", GetType(String))
            Columns.Add("bytes", GetType(Long))
            Columns.Add("PercentUsed", GetType(String))
        End Sub

        Public Sub AddDirectoryRow(ByVal icon As Integer, ByVal DirLocation As String, ByVal Size As String, ByVal bytes As Long, ByVal PercentUsed As String)
            Rows.Add(icon, DirLocation, Size, bytes, PercentUsed)
        End Sub

        Protected Overrides Function GetRowType() As Type
            Return GetType(DirectoryRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New DirectoryRow(builder)
        End Function

        ''' <summary>
        ''' The base runs first so ordinary RowChanged listeners see the change before
        ''' DirectoryRowChanged. The cast holds because NewRowFromBuilder creates every row as a
        ''' DirectoryRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DirectoryRowChanged(Me, New DirectoryRowChangeEvent(CType(e.Row, DirectoryRow)))
        End Sub
    End Class

    Public Class DirectoryRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public ReadOnly Property DirLocation() As String
            Get
                Return CStr(Me("DirLocation"))
            End Get
        End Property

        Public ReadOnly Property bytes() As Long
            Get
                Return CLng(Me("bytes"))
            End Get
        End Property

        Public ReadOnly Property PercentUsed() As String
            Get
                ' This is text such as "25.00%", which the pie chart splits at "%" to get the
                ' number back.
                Return CStr(Me("PercentUsed"))
            End Get
        End Property
    End Class

    Public Class DirectoryRowChangeEvent
        Inherits EventArgs

        Private prpRow As DirectoryRow

        Public Sub New(ByVal row As DirectoryRow)
            prpRow = row
        End Sub

        Public ReadOnly Property Row() As DirectoryRow
            Get
                Return prpRow
            End Get
        End Property
    End Class

End Class
