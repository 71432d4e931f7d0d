Partial Class uctlBarChart
    Inherits uctlViewBase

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
        'uctlBarChart
        '
        Me.AutoScroll = True
        Me.Name = "uctlBarChart"
        Me.Size = New System.Drawing.Size(744, 504)

    End Sub

End Class
