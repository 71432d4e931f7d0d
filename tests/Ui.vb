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
    ''' Watches for the next window titled title and, once it shows, hands the newest such to act;
    ''' the returned list gets the title once that happened.
    ''' </summary>
    Public Function OnDialog(ByVal title As String, ByVal act As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim watch As New Timer With {.Interval = 100}
        AddHandler watch.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Reverse()
                    If dialog.Text = title AndAlso dialog.Visible Then
                        watch.Stop()
                        seen.Add(title)
                        act(dialog)
                        Exit For
                    End If
                Next
            End Sub
        watch.Start()
        Return seen
    End Function

    ''' <summary>Presses the button captioned button on the next window titled title.</summary>
    Public Function Answer(ByVal title As String, ByVal button As String) As List(Of String)
        Return OnDialog(title, Sub(dialog) FindButton(dialog, button).PerformClick())
    End Function

    Private Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each child As Control In parent.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = text Then Return CType(child, Button)
            Dim inner As Button = FindButton(child, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Raises a control's or a timer's own event as the toolkit does, through its On... method.</summary>
    Public Sub Raise(ByVal target As Object, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
    End Sub

    ''' <summary>Points the opener stand-in at a new log in folder and gives the log's path.</summary>
    Public Function OpenerLog(ByVal folder As String) As String
        Dim log As String = Path.Combine(folder, "opened.log")
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", log)
        Return log
    End Function

    ''' <summary>What the opener stand-in was asked to open, once it has been asked count times.</summary>
    Public Function Opened(ByVal log As String, ByVal count As Integer) As String()
        WaitFor(Function() File.Exists(log) AndAlso File.ReadAllLines(log).Length = count)
        Return File.ReadAllLines(log)
    End Function

    ''' <summary>The message a message box shows (Mono's box draws it from this field).</summary>
    Public Function MessageText(ByVal box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
    End Function

    ''' <summary>Pumps the form messages for a second, so that what a window draws has settled.</summary>
    Public Sub Settle()
        Dim settled As Date = Now.AddSeconds(1)
        WaitFor(Function() Now > settled)
    End Sub

    ''' <summary>The colour the screen shows at the point at of control.</summary>
    Public Function ScreenPixel(ByVal control As Control, ByVal at As Point) As Color
        Using screen As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(screen)
            g.CopyFromScreen(control.PointToScreen(at), Point.Empty, New Size(1, 1))
            Return screen.GetPixel(0, 0)
        End Using
    End Function

    ''' <summary>
    ''' Paints control over clip, which starts at 0, 0, onto a bitmap on a thread of its own; False
    ''' if that paint has not returned after 5 s.
    ''' </summary>
    Public Function PaintReturns(ByVal control As Control, ByVal clip As Rectangle) As Boolean
        Dim paint As New Threading.Thread(Sub()
                                              Using picture As New Bitmap(clip.Width, clip.Height), g As Graphics = Graphics.FromImage(picture)
                                                  Raise(control, "OnPaint", New PaintEventArgs(g, clip))
                                              End Using
                                          End Sub) With {.IsBackground = True}
        paint.Start()
        Return paint.Join(5000)
    End Function

    ''' <summary>Makes a symbolic link name that leads to target.</summary>
    Public Sub Link(ByVal target As String, ByVal name As String)
        Process.Start("ln", "-s """ & target & """ """ & name & """").WaitForExit()
    End Sub

    ''' <summary>A private field of the form, which no control shows.</summary>
    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

End Module
