''' <summary>
''' File paths grouped under the hash of their content: each key of HashTable is a hash, its value
''' the Collection of the paths that gave it.
''' </summary>
Public Class FileList

    Private prpHashTable As New System.Collections.Hashtable

    Public ReadOnly Property HashTable() As System.Collections.Hashtable
        Get
            Return prpHashTable
        End Get
    End Property

    Public Sub Add(ByVal hash As String, ByVal file As String)
        If Not prpHashTable.ContainsKey(hash) Then
            prpHashTable.Add(hash, New Collection)
        End If
        CType(prpHashTable(hash), Collection).Add(file)
    End Sub

    ''' <summary>
    ''' Drops every group of fewer than two files, leaving only the duplicates.
    ''' </summary>
    Public Sub ExterminateNonDuplicates()
        For Each hash As Object In New ArrayList(prpHashTable.Keys)
            If CType(prpHashTable(hash), Collection).Count < 2 Then
                prpHashTable.Remove(hash)
            End If
        Next
    End Sub

End Class
