' Keeps an ordered list of folder entries, each with a name, a percentage and a size, and tracks
' the largest and total size as entries are added. Each Add and each Clear updates these figures
' and raises Redraw unless DrawingEnabled is False. Setting DrawingEnabled back to True raises one
' Redraw, so a batch of additions can be drawn once.
Imports System.ComponentModel
Public Class DataItem
    Private prpstrFolderName As String
    Private prpdblPercentage As Double
    Private prplngSize As Long

    ''' <summary>
    ''' Friend scope limits construction to this assembly, for example through
    ''' DataItemCollection.Add, and no setters exist, so values stay fixed.
    ''' </summary>
    Friend Sub New(ByVal strFolderName As String, ByVal dblPercentage As Double, ByVal lngSize As Long)

        ' Store values
        prpstrFolderName = strFolderName
        prpdblPercentage = dblPercentage
        prplngSize = lngSize

    End Sub

    Public ReadOnly Property FolderName() As String
        Get
            Return prpstrFolderName
        End Get
    End Property

    Public ReadOnly Property Percentage() As Double
        Get
            Return prpdblPercentage
        End Get
    End Property

    Public ReadOnly Property Size() As Long
        Get
            Return prplngSize
        End Get
    End Property
End Class

Public Class DataItemCollection
    Inherits CollectionBase
    Friend Event Redraw()
    Private prplngMaximumSize As Long
    Private prplngTotalSize As Long
    Private prpblnDrawingEnabled As Boolean = True


    Public Sub Add(ByVal strFolderName As String, ByVal dblPercentage As Double, ByVal lngSize As Long)

        ' Add to the collection
        Me.InnerList.Add(New DataItem(strFolderName, dblPercentage, lngSize))

        ' Store biggest size
        If lngSize > prplngMaximumSize Then
            prplngMaximumSize = lngSize
        End If

        ' Add to the total size
        prplngTotalSize = prplngTotalSize + lngSize


        ' Drawing enabled?
        If prpblnDrawingEnabled Then

            ' Raise event
            RaiseEvent Redraw()

        End If
    End Sub

    Default Public ReadOnly Property Item(ByVal intIndex As Integer) As DataItem
        Get
            ' An index outside 0 to Count-1 throws ArgumentOutOfRangeException from the inner
            ' list.
            Return CType(Me.InnerList(intIndex), DataItem)
        End Get
    End Property

    Friend ReadOnly Property MaximumSize() As Long
        Get
            Return prplngMaximumSize
        End Get
    End Property

    Friend ReadOnly Property TotalSize() As Long
        Get
            Return prplngTotalSize
        End Get
    End Property

    <DefaultValue(True)> _
    Public Property DrawingEnabled() As Boolean
        Get
            Return prpblnDrawingEnabled
        End Get
        Set(ByVal value As Boolean)
            ' Store information
            prpblnDrawingEnabled = value

            ' Changing to enabled?
            If value Then

                ' Raise event
                RaiseEvent Redraw()

            End If
        End Set
    End Property

    Protected Overrides Sub OnClearComplete()
        MyBase.OnClearComplete()
        ' Both figures restart at zero so that later Adds rebuild them from an empty list.
        prplngMaximumSize = 0
        prplngTotalSize = 0

        ' Drawing enabled?
        If prpblnDrawingEnabled Then

            ' Raise event
            RaiseEvent Redraw()

        End If
    End Sub
End Class
