Namespace vbAccelerator.Components.Controls

    ''' <summary>
    ''' Makes a combo box draw flat, without its 3-D border. Duplicate File Finder and Space
    ''' Checker both compile this file.
    ''' </summary>
    Public Class FlatControl

        Public Sub Attach(ByVal combo As ComboBox)
            combo.FlatStyle = FlatStyle.Flat
        End Sub

    End Class

End Namespace
