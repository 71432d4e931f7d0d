''' <summary>
''' Hands a URL or a document to the desktop's opener, as Process.Start(target) does on Windows.
''' Mono 6.8 on Linux means to pass such a target on to xdg-open but fails with "Cannot find the
''' specified file" instead, so there it is passed to xdg-open directly. Duplicate File Finder and
''' Space Checker both compile this file.
''' </summary>
Module Opener

    Public Function Open(ByVal target As String) As Process
        If Environment.OSVersion.Platform <> PlatformID.Unix Then Return Process.Start(target)
        Return Process.Start("xdg-open", """" & target.Trim(""""c) & """")
    End Function

End Module
