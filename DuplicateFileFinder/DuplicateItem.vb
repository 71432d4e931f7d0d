''' <summary>
''' One group of identical files in the results list; the list shows its display name.
''' </summary>
Public Class DuplicateItem

    Private prpHash As String
    Private prpDisplayName As String
    Private prpFiles As Collection

    Public Sub New(ByVal hash As String, ByVal displayName As String, ByVal files As Collection)
        prpHash = hash
        prpDisplayName = displayName
        prpFiles = files
    End Sub

    Public ReadOnly Property Files() As Collection
        Get
            Return prpFiles
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return prpDisplayName
    End Function

End Class
