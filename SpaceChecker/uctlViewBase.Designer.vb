Partial Class uctlViewBase
    Inherits System.Windows.Forms.UserControl

    Dim components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        '
        'uctlViewBase
        '
        Me.Name = "uctlViewBase"
        Me.Size = New System.Drawing.Size(368, 336)

    End Sub

End Class
