''' <summary>
''' Exception type with no members of its own, deriving directly from Exception.
''' </summary>
Public Class NoMediaInDriveException
    Inherits Exception

End Class
