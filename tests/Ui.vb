Imports System.Reflection

''' <summary>
''' Drives the programs' forms as a user would: pumps their messages, answers the modal dialogs
''' they open and raises the events that a key or a double-click raises.
''' </summary>
Module Ui

    ''' <summary>Pumps the form messages until done() holds; fails after the time given.</summary>
    Public Sub WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until done()
            If Now > until Then Throw New TimeoutException("The form did not reach the state awaited.")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Watches for the next modal window titled title and presses its button; the returned list
    ''' gets the title once it was answered.
    ''' </summary>
    Public Function Answer(ByVal title As String, ByVal button As String) As List(Of String)
        Dim answered As New List(Of String)
        Dim watch As New Timer With {.Interval = 100}
        AddHandler watch.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms
                    If dialog.Text = title AndAlso dialog.Visible Then
                        Dim target As Button = FindButton(dialog, button)
                        If target Is Nothing Then Continue For
                        watch.Stop()
                        answered.Add(title)
                        target.PerformClick()
                        Exit For
                    End If
                Next
            End Sub
        watch.Start()
        Return answered
    End Function

    Private Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each child As Control In parent.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = text Then Return CType(child, Button)
            Dim inner As Button = FindButton(child, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Raises a control's own event as the toolkit does, through its On... method.</summary>
    Public Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        Dim method As MethodInfo = GetType(Control).GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic)
        method.Invoke(target, New Object() {e})
    End Sub

End Module
