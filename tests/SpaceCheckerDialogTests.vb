Imports SpaceChecker

''' <summary>
''' Space Checker's dialogs as their users drive them: registration (always unregistered here),
''' the splash, the steps window, About and the bar-chart control UserControl1.
''' </summary>
Public Class SpaceCheckerDialogTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own folder under /tmp, created while the instance is built, with the
    ''' opener log kept in it.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine("/tmp", "scd-" & Guid.NewGuid().ToString("N"))).FullName
    Private ReadOnly log As String = OpenerLog(folder)

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied first, because disposing a form takes it out of that collection,
        ' which would change it under the loop. This also removes windows the program opened on
        ' its own, such as the steps window.
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
        Directory.Delete(folder, True)
    End Sub

    Private Shared Function Showing(Of T As {Form, New})() As T
        ' The New constraint lets the helper build any form type. The form is shown without a
        ' modal loop and waited on, so its controls are live before the test acts.
        Dim dialog As New T
        dialog.Show()
        WaitFor(Function() dialog.Visible)
        Return dialog
    End Function

    <Fact>
    Public Sub ReminderYes_OpensRegisterWhoseCloseAsksAndNoKeepsItOpen()
        Dim keep, leave As List(Of String)
        Dim keptOpen As Boolean
        ' The handler is registered before btnYes is pressed, because the Register window opens
        ' from that click and the lambda drives it. A No to the close question must leave the
        ' window open and a Yes must let it go, after which the reminder is gone too.
        OnDialog("Register Space Checker 5...", Sub(register)
                                                    keep = Answer("Register...", "No")
                                                    CType(register, frmRegister).btnClose.PerformClick()
                                                    keptOpen = register.Visible
                                                    leave = Answer("Register...", "Yes")
                                                    CType(register, frmRegister).btnClose.PerformClick()
                                                End Sub)
        Dim reminder As frmAnnoy = Showing(Of frmAnnoy)()
        reminder.btnYes.PerformClick()
        Assert.Equal(New String() {"Register..."}, keep)
        Assert.True(keptOpen)
        Assert.Equal(New String() {"Register..."}, leave)
        Assert.True(reminder.IsDisposed)
        Assert.False(vars.registered)
    End Sub

    <Fact>
    Public Sub Register_UpperCasesAndMovesOnWhenEachBoxIsFull()
        Dim register As frmRegister = Showing(Of frmRegister)()
        Dim boxes As TextBox() = {register.tbxCode1, register.tbxCode2, register.tbxCode3, register.tbxCode4, register.tbxCode5}
        Dim nextOnes As Control() = {register.tbxCode2, register.tbxCode3, register.tbxCode4, register.tbxCode5, register.btnRegister}
        ' For each box, text one character short of MaxLength keeps the focus there and the last
        ' character moves it on. A box of MaxLength 8 keeps focus through 7 letters and passes it
        ' on at the eighth; the fifth box hands over to btnRegister.
        For i As Integer = 0 To 4
            Assert.Equal(CharacterCasing.Upper, boxes(i).CharacterCasing)
            boxes(i).Focus()
            boxes(i).Text = New String("a"c, boxes(i).MaxLength - 1)
            Assert.True(boxes(i).Focused)
            boxes(i).Text &= "a"
            Assert.True(nextOnes(i).Focused, boxes(i).Name)
        Next
    End Sub

    <Fact>
    Public Sub Register_PasteIgnoresOtherTextAndAWrongCodeStaysUnregistered()
        Dim register As frmRegister = Showing(Of frmRegister)()
        ' Clipboard text that is not a code must leave every box empty; checking the first and
        ' last boxes together covers both ends.
        Clipboard.SetText("not a code")
        register.btnPaste.PerformClick()
        Assert.Equal("", register.tbxCode1.Text & register.tbxCode5.Text)
        ' Only the first and last boxes are filled, with 8 and 12 digits. The wrong code must
        ' bring the Incorrect code message, save no RegistrationCode (GetSetting then gives its
        ' default empty string) and keep the window open.
        register.tbxCode1.Text = "12345678"
        register.tbxCode5.Text = "123456789012"
        Dim said As String = Nothing
        OnDialog("Incorrect code...", Sub(box)
                                          said = MessageText(box)
                                          box.Close()
                                      End Sub)
        register.btnRegister.PerformClick()
        Assert.Equal("The code you entered is incorrect, check the code and try again.", said)
        Assert.False(vars.registered)
        Assert.Equal("", GetSetting("Space Checker 5", "Main", "RegistrationCode"))
        Assert.True(register.Visible)
    End Sub

    <Fact>
    Public Sub RegisterLink_OpensTheRegistrationPage()
        Raise(Showing(Of frmRegister)().Label5, "OnClick", EventArgs.Empty)
        Assert.Equal(New String() {"http://www.vendor.example/softwareregistrations.asp"}, Opened(log, 1))
    End Sub

    <Theory>
    <InlineData("Yes", True)>
    <InlineData("No", False)>
    <InlineData(Nothing, True)>
    Public Sub SplashLink_ClosesItAndOpensStepsUnlessSetToNo(ByVal showSteps As String, ByVal opens As Boolean)
        ' The key is written before it is deleted because DeleteSetting raises an error for a key
        ' that does not exist. In the Nothing case this leaves the key absent whatever an earlier
        ' test saved, and an absent key opens the steps window just as Yes does.
        SaveSetting("Space Checker 5", "Main", "ShowSteps", If(showSteps, "unset below"))
        If showSteps Is Nothing Then DeleteSetting("Space Checker 5", "Main", "ShowSteps")
        Dim splash As frmSplash = Showing(Of frmSplash)()
        ' The link argument is Nothing, so the close handler has to work without a link object.
        Raise(splash.lnkClose, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        Assert.True(splash.IsDisposed)
        Assert.Equal(opens, Application.OpenForms.OfType(Of frmSteps)().Any())
    End Sub

    <Fact>
    Public Sub SplashPicture_OpensTheWebSiteAndClosesIt()
        Dim splash As frmSplash = Showing(Of frmSplash)()
        Raise(splash.imgSplash, "OnClick", EventArgs.Empty)
        Assert.Equal(New String() {"http://www.melvozo.example"}, Opened(log, 1))
        Assert.True(splash.IsDisposed)
    End Sub

    <Fact>
    Public Sub StepsBox_SavesNoWhenTickedAndYesWhenNot()
        Dim steps As frmSteps = Showing(Of frmSteps)()
        ' The box is inverted against the setting: ticking it saves No and clearing it saves Yes.
        steps.cbxShow.Checked = True
        Assert.Equal("No", GetSetting("Space Checker 5", "Main", "ShowSteps"))
        steps.cbxShow.Checked = False
        Assert.Equal("Yes", GetSetting("Space Checker 5", "Main", "ShowSteps"))
    End Sub

    <Fact>
    Public Sub About_OpensTheWebSiteFromFormLogoAndPanels()
        Dim about As frmAbout = Showing(Of frmAbout)()
        ' The form itself, its logo and both panels each open the web site once, so four clicks
        ' give four identical log entries.
        For Each target As Control In New Control() {about, about.imgLogo, about.pnlAbout, about.pnlInfo}
            Raise(target, "OnClick", EventArgs.Empty)
        Next
        Assert.Equal(Enumerable.Repeat("http://www.melvozo.co.uk", 4), Opened(log, 4))
    End Sub

    <Fact>
    Public Sub About_ShowsItsProductListOnTheScreen()
        Dim about As frmAbout = Showing(Of frmAbout)()
        ' The panel's area is taken in screen coordinates so it can be copied from the screen,
        ' which shows what was really painted and left there.
        Dim area As Rectangle = about.pnlInfo.RectangleToScreen(about.pnlInfo.ClientRectangle)
        ' Once the box has settled, what the form's Paint draws on pnlInfo is still on the screen.
        Settle()
        Using screen As New Bitmap(area.Width, area.Height), g As Graphics = Graphics.FromImage(screen)
            g.CopyFromScreen(area.Location, Point.Empty, area.Size)
            ' Row 12 of the panel only has to hold at least one pixel that is not white, showing
            ' the drawn product list survived the settling.
            Assert.True(Enumerable.Range(0, area.Width).Any(Function(x) screen.GetPixel(x, 12).ToArgb() <> Color.White.ToArgb()))
        End Using
    End Sub

    <Fact>
    Public Sub UserControl1_PaintsBarsOfItsItemsAndAClickAddsOne()
        Dim host As New Form With {.ClientSize = New Size(400, 300)}
        Dim chart As New UserControl1
        chart.DataItems.Add("/data", 0.5, 100)
        ' A repaint of a narrow strip, which Mono asks for once the divider labels are added,
        ' returns; so does one of a control too narrow for a bar area.
        Assert.True(PaintReturns(chart, New Rectangle(0, 0, 1, 10)), "The paint of a narrow strip did not return.")
        chart.Width = 160
        Assert.True(PaintReturns(chart, New Rectangle(0, 0, 1, 10)), "The paint of a narrow control did not return.")
        chart.Width = 328
        host.Controls.Add(chart)
        host.Show()
        Raise(chart, "OnClick", EventArgs.Empty)
        ' The click appends one item named C:\Test 10 after the one added above, so the folder
        ' names read in that order.
        Assert.Equal(New String() {"/data", "C:\Test 10"}, chart.DataItems.Cast(Of DataItem).Select(Function(item) item.FolderName))
        Using picture As New Bitmap(chart.Width, chart.Height)
            ' DrawToBitmap renders the control into memory, so these pixel checks do not depend on
            ' where the host window lies on the screen.
            chart.DrawToBitmap(picture, chart.ClientRectangle)
            Assert.Equal(Color.FromArgb(107, 146, 255).ToArgb(), picture.GetPixel(chart.Width - 2, chart.Height - 2).ToArgb())
            Assert.Equal(Color.LightBlue.ToArgb(), picture.GetPixel(300, 25).ToArgb())
        End Using
        ' Four more items make six rows, enough that the sixth lies in the strip from y 100 to 150
        ' painted next.
        For Each name As String In {"/b", "/c", "/d", "/e"}
            chart.DataItems.Add(name, 0.5, 100)
        Next
        ' A repaint of a strip further down, once uncovered, draws the sixth row that lies in it.
        Using picture As New Bitmap(chart.Width, chart.Height), g As Graphics = Graphics.FromImage(picture)
            Raise(chart, "OnPaint", New PaintEventArgs(g, New Rectangle(0, 100, chart.Width, 50)))
            Assert.Equal(Color.LightBlue.ToArgb(), picture.GetPixel(300, 120).ToArgb())
        End Using
        ' After all these paints there must still be exactly one child control per item, so
        ' repainting does not add dividers again.
        Assert.Equal(chart.DataItems.Count, chart.Controls.Count)
    End Sub

    <Fact>
    Public Sub ChartViews_PaintTheirBackgroundFromTheirOwnCorner()
        Dim host As New Form With {.ClientSize = New Size(400, 300)}
        ' Both views start at y 100, not at the form's top. A background drawn from the form's
        ' corner instead of each view's own would not match at the view's pixel (3, 3).
        Dim views As New List(Of uctlViewBase) From {
            New uctlBarChart With {.Bounds = New Rectangle(0, 100, 200, 100)},
            New uctlPieChart With {.Bounds = New Rectangle(200, 100, 200, 100)}}
        host.Controls.AddRange(views.ToArray())
        host.Show()
        Settle()
        For Each view As uctlViewBase In views
            Dim corner As Color = ScreenPixel(view, New Point(3, 3))
            ' Only red and blue are compared, each allowed to differ from clrBeginGradient by less
            ' than 10.
            Assert.True(Math.Abs(CInt(corner.R) - vars.clrBeginGradient.R) < 10 AndAlso Math.Abs(CInt(corner.B) - vars.clrBeginGradient.B) < 10, view.MenuName & ": " & corner.ToString())
        Next
    End Sub

End Class
