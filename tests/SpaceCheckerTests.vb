Imports SpaceChecker

''' <summary>
''' Space Checker's main window, started as the program starts it (the Register reminder and the
''' splash answered as a user would), on a folder holding a 3 MB subfolder (2 MB and a 1 MB
''' subfolder of its own, which links back to the top), a 1 MB subfolder, a 100 KB one and 0.5 MB
''' of files of its own.
''' </summary>
Public Class SpaceCheckerTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance scans its own GUID-named folder under /tmp, which Dispose removes again.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine("/tmp", "sc-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly reminder, splash As List(Of String)
    Private ReadOnly form As New frmMain

    Public Sub New()
        ' The sizes are in bytes. big holds 2 MB plus 1 MB in inner, so 3145728; small holds
        ' 1048576, tiny 102400 and the top's own file 524288. Together these make 4820992, the
        ' Total expected below.
        MakeFile(Path.Combine(root, "big", "a.bin"), 2 * 1048576)
        MakeFile(Path.Combine(root, "big", "inner", "b.bin"), 1048576)
        MakeFile(Path.Combine(root, "small", "c.bin"), 1048576)
        MakeFile(Path.Combine(root, "tiny", "d.bin"), 102400)
        MakeFile(Path.Combine(root, "own.bin"), 524288)
        ' The link inside big/inner points back to the top. The totals asserted below count no
        ' byte twice, so a scan must not follow it round.
        Link(root, Path.Combine(root, "big", "inner", "back"))
        ' Both answers are arranged before Show, since showing the main form brings up the
        ' Register reminder and then the splash. Each list records the titles it met, which the
        ' start test checks.
        reminder = Answer("Register Space Checker 5...", "No")
        splash = CloseSplash()
        form.Show()
        ' Following the splash link opens the steps window unless ShowSteps is No, so any such
        ' window is closed to leave the main form in front.
        CloseSteps()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(root, True)
    End Sub

    Private Shared Sub MakeFile(ByVal name As String, ByVal size As Integer)
        Directory.CreateDirectory(Path.GetDirectoryName(name))
        ' New Byte(size - 1) makes an array of exactly size zero bytes, since the bound given is
        ' the last index.
        File.WriteAllBytes(name, New Byte(size - 1) {})
    End Sub

    ''' <summary>Follows the splash's Close link, as its user does.</summary>
    Private Shared Function CloseSplash() As List(Of String)
        Return OnDialog("Space Checker 5...", Sub(splash) Raise(CType(splash, frmSplash).lnkClose, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing)))
    End Function

    Private Shared Sub CloseSteps()
        ' The list is copied first, because closing a form takes it out of OpenForms during the
        ' loop.
        For Each steps As frmSteps In Application.OpenForms.OfType(Of frmSteps)().ToList()
            steps.Close()
        Next
    End Sub

    Private Function Views() As List(Of uctlViewBase)
        ' The helpers rely on the views' order in pnlView: 0 is the detailed grid, 1 the bar chart
        ' and 2 the pie chart, matching the View menu.
        Return form.pnlView.Controls.Cast(Of uctlViewBase)().ToList()
    End Function

    Private Function Rows() As DataRow()
        ' Select with no filter returns the table's current rows as an array, a copy the caller
        ' can search while the scan may still be adding rows.
        Return CType(CType(Views()(0), uctlGridView).GridEX1.DataSource, DataTable).Select()
    End Function

    Private Function Drives() As DataTable
        Return CType(CType(Views()(0), uctlGridView).GridEX2.DataSource, DataTable)
    End Function

    ''' <summary>Types the folder's path, presses Scan and waits for the last row and "Ready...".</summary>
    Private Sub ScanRoot()
        form.cboPath.Text = root
        form.btnScan.PerformClick()
        ' Total is the last row a scan adds and Ready... is the status it ends on, so waiting for
        ' both makes sure the grid is complete.
        WaitFor(Function() Rows().Any(Function(row) CStr(row("DirLocation")) = "Total") AndAlso form.staProgress.Panels(0).Text = "Ready...")
    End Sub

    ''' <summary>Expands node, as a click on its "+" does, and gives its subfolder named text.</summary>
    Private Shared Function Child(ByVal node As TreeNode, ByVal text As String) As TreeNode
        ' Subfolders are listed only when a node is expanded, so the node is expanded before its
        ' children are searched.
        node.Expand()
        Return node.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = text)
    End Function

    Private Function Row(ByVal location As String) As DataRow
        Return Rows().Single(Function(r) CStr(r("DirLocation")) = location)
    End Function

    <Fact>
    Public Sub Start_ShowsReminderSplashAndTheMainWindow()
        Assert.Equal(New String() {"Register Space Checker 5..."}, reminder)
        Assert.Equal(New String() {"Space Checker 5..."}, splash)
        Assert.Equal("/", form.tvwFolders.Nodes(0).Text)
        Assert.Contains("/", form.cboPath.Items.Cast(Of String))
        Dim bar As ToolBar = form.cmdBar.Controls.OfType(Of ToolBar)().Single()
        Assert.Equal(New String() {"Scan", "", "About", "Help", "Show steps", "Duplicate File Finder"}, bar.Buttons.Cast(Of ToolBarButton).Select(Function(b) b.Text))
        Assert.Equal(ToolBarButtonStyle.Separator, bar.Buttons(1).Style)
        Assert.Equal(New String() {"Detailed View", "Bar Chart", "Pie Chart"}, form.mnuView.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
        Assert.Equal("Ready...", form.staProgress.Panels(0).Text)
        Assert.True(form.tmrAnnoy.Enabled)
        Assert.Equal(300000, form.tmrAnnoy.Interval)
    End Sub

    ''' <summary>Picks drive in the path list, as a user does.</summary>
    Private Sub Pick(ByVal drive As String)
        form.cboPath.SelectedIndex = form.cboPath.Items.IndexOf(drive)
        ' The event is raised by hand as well, because setting the index a combo already has
        ' raises nothing. Where the index did change, the handler may run twice, and the single
        ' row asserted below holds either way.
        Raise(form.cboPath, "OnSelectedIndexChanged", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub PickingADrive_AddsItsRowOnce()
        Pick("/")
        Dim drive As DataRow = Drives().Rows.Cast(Of DataRow).Single()
        Dim disk As New DriveInfo("/")
        Assert.Equal("/", drive("DriveLetter"))
        ' Sizes are in GB of 1073741824 bytes. Free space is compared to one decimal only, since
        ' it can change between the two reads.
        Assert.Equal(disk.TotalSize / 1073741824, CDbl(drive("DriveSize")), 2)
        Assert.Equal(disk.TotalFreeSpace / 1073741824, CDbl(drive("DriveFreeSpace")), 1)
        ' driveSize is read from the form's private field. The percentages are its share of the
        ' disk, rounded to whole numbers, so 30 GB used of 100 GB gives 30% used and 70% free.
        Dim used As Long = CLng(Field(form, "driveSize"))
        Assert.Equal(CInt(used / disk.TotalSize * 100) & "%", drive("PercentUsed"))
        Assert.Equal(CInt((disk.TotalSize - used) / disk.TotalSize * 100) & "%", drive("PercentFree"))
        ' Another drive, then "/" once more: its row is not added again, but the scan's share of
        ' used space is of "/" again, not of the drive picked last.
        form.cboPath.Items.Add("/dev/shm")
        Pick("/dev/shm")
        Pick("/")
        Assert.Equal(2, Drives().Rows.Count)
        ' A 1% window allows for used space changing while the test runs; what matters is that the
        ' value matches / again and not /dev/shm.
        Assert.InRange(CLng(Field(form, "driveSize")), used - used \ 100, used + used \ 100)
    End Sub

    <Fact>
    Public Sub Expanding_ListsSubfoldersOnFirstExpandOnly()
        Dim temp As TreeNode = Child(form.tvwFolders.Nodes(0), "tmp")
        temp.Expand()
        ' The count after the first expand must survive a collapse and a second expand, showing
        ' the children are listed once and not appended again.
        Dim count As Integer = temp.Nodes.Count
        temp.Collapse()
        temp.Expand()
        Assert.Equal(count, temp.Nodes.Count)
        Assert.Single(temp.Nodes.Cast(Of TreeNode), Function(n) n.Text = Path.GetFileName(root))
    End Sub

    <Fact>
    Public Sub Scan_ListsEachSubfolderItsFilesAndTheTotal()
        ScanRoot()
        Dim used As Long = CLng(Field(form, "driveSize"))
        Dim expected = New Dictionary(Of String, Long) From {
            {Path.Combine(root, "big"), 3145728}, {Path.Combine(root, "small"), 1048576}, {Path.Combine(root, "tiny"), 102400},
            {"Files in " & root, 524288}, {"Total", 4820992}}
        ' The grid holds one row per subfolder, one for the top's own files and the Total row:
        ' five here.
        Assert.Equal(expected.Count, Rows().Length)
        For Each folder In expected
            Assert.Equal(folder.Value, CLng(Row(folder.Key)("bytes")))
            ' PercentUsed divides by the drive's used bytes, not by the scan's total, and shows
            ' two decimals. For example, 3145728 bytes against 10 GB used gives 0.029296875, shown
            ' as 0.03%.
            Assert.Equal(Format(folder.Value / used * 100, "0.00") & "%", Row(folder.Key)("PercentUsed"))
        Next
        ' 3145728 / 1048576 = 3 gives 3.00 MB, and 524288 / 1024 = 512 gives 512.00 KB.
        Assert.Equal("3.00 MB", Row(Path.Combine(root, "big"))("Size"))
        Assert.Equal("512.00 KB", Row("Files in " & root)("Size"))
        Assert.Equal("Folders scanned: 4", form.staProgress.Panels(1).Text)
        ' The bar chart gets one item per grid row, the Total row included.
        Assert.Equal(5, CType(Views()(1), uctlBarChart).DataItems.Count)
    End Sub

    <Fact>
    Public Sub DoubleClickingAFolder_ScansItAndANewScanStartsFromEmptyViews()
        ScanRoot()
        ' The tree is walked from / down through tmp and the test folder to big, expanding each
        ' level on the way.
        form.tvwFolders.SelectedNode = Child(Child(Child(form.tvwFolders.Nodes(0), "tmp"), Path.GetFileName(root)), "big")
        Raise(form.tvwFolders, "OnDoubleClick", EventArgs.Empty)
        ' Scanning big gives three rows: inner, big's own files and Total. Its total of 3145728 is
        ' 2 MB of its own plus 1 MB in inner, so nothing is counted through the back link.
        WaitFor(Function() Rows().Length = 3 AndAlso form.staProgress.Panels(0).Text = "Ready...")
        Assert.Equal(1048576, CLng(Row(Path.Combine(root, "big", "inner"))("bytes")))
        Assert.Equal(3145728, CLng(Row("Total")("bytes")))
        ' Three bar items, not eight, show the earlier scan's five items were cleared before the
        ' new scan filled the views.
        Assert.Equal(3, CType(Views()(1), uctlBarChart).DataItems.Count)
    End Sub

    <Fact>
    Public Sub ViewMenu_SwitchesViewsAndThePiePoolsSmallFolders()
        ScanRoot()
        form.mnuView.MenuItems(1).PerformClick()
        Assert.True(Views()(1).Visible)
        Assert.False(Views()(0).Visible)
        Assert.Equal("View - Bar Chart", Field(form, "strView"))
        form.mnuView.MenuItems(2).PerformClick()
        Assert.Equal("View - Pie Chart", Field(form, "strView"))
        Dim pie As DataItemCollection = CType(Views()(2), uctlPieChart).DataItems
        ' The pie keeps big, small and the top's own files by name, pools tiny's 102400 bytes into
        ' Remaining files and has no Total slice.
        Dim slices = pie.Cast(Of DataItem).ToDictionary(Function(item) item.FolderName, Function(item) item.Size)
        Assert.Equal(New Dictionary(Of String, Long) From {
            {Path.Combine(root, "big"), 3145728}, {Path.Combine(root, "small"), 1048576},
            {"Files in " & root, 524288}, {"Remaining files", 102400}}, slices)
        form.mnuView.MenuItems(0).PerformClick()
        Assert.True(Views()(0).Visible)
        Assert.Equal("View - Detailed View", Field(form, "strView"))
    End Sub

    <Fact>
    Public Sub BarChart_ShowsItsRowsWithOneDividerEachAndReturnsWhenNarrow()
        ' Twenty empty folders raise the grid to 25 rows, so the bar chart has many rows, each
        ' needing its own divider.
        For i As Integer = 1 To 20
            Directory.CreateDirectory(Path.Combine(root, "empty" & i))
        Next
        ScanRoot()
        form.mnuView.MenuItems(1).PerformClick()
        Dim bar As uctlBarChart = CType(Views()(1), uctlBarChart)
        Settle()
        ' Once shown, the first row's bar (its left edge) is on the screen, over the background.
        Assert.Equal(Color.DarkSlateBlue.ToArgb(), ScreenPixel(bar, New Point(150, 30)).ToArgb())
        ' Two extra repaints must not add dividers; the child controls must still number one per
        ' item.
        bar.Refresh()
        bar.Refresh()
        Assert.Equal(bar.DataItems.Count, bar.Controls.Count)
        ' At 171 px or less there is no bar area; the paint still returns. Hidden meanwhile, so
        ' that the form's own thread does not paint it.
        bar.Visible = False
        bar.Dock = DockStyle.None
        bar.Width = 160
        Assert.True(PaintReturns(bar, New Rectangle(0, 0, 160, bar.Height)), "The paint of a narrow bar chart did not return.")
    End Sub

    ''' <summary>Clicks the toolbar button captioned caption.</summary>
    Private Sub ClickToolbar(ByVal caption As String)
        Dim bar As ToolBar = form.cmdBar.Controls.OfType(Of ToolBar)().Single()
        ' The button is found by its caption and passed in the click arguments, which is how the
        ' toolbar's handler tells the buttons apart.
        Raise(bar, "OnButtonClick", New ToolBarButtonClickEventArgs(bar.Buttons.Cast(Of ToolBarButton).Single(Function(b) b.Text = caption)))
    End Sub

    <Fact>
    Public Sub Toolbar_ScansOpensAboutAndHelpAndSavesShowSteps()
        form.cboPath.Text = root
        ClickToolbar("Scan")
        WaitFor(Function() Rows().Any(Function(r) CStr(r("DirLocation")) = "Total"))
        ' Each answer is arranged before the click that opens its window.
        Dim about As List(Of String) = Answer("About Space Checker 5...", "Close")
        ClickToolbar("About")
        Dim help As List(Of String) = Answer("Space Checker 5 Help...", "Close")
        ClickToolbar("Help")
        Dim said As String = Nothing
        ' ShowSteps is set to No first, so pressing Show steps has something to change: it must
        ' save Yes and tell the user so.
        SaveSetting("Space Checker 5", "Main", "ShowSteps", "No")
        OnDialog("Information...", Sub(box)
                                       said = MessageText(box)
                                       box.Close()
                                   End Sub)
        ClickToolbar("Show steps")
        Assert.Equal(New String() {"About Space Checker 5..."}, about)
        Assert.Equal(New String() {"Space Checker 5 Help..."}, help)
        Assert.Equal("Steps will be show next time Space Checker 5 is started.", said)
        Assert.Equal("Yes", GetSetting("Space Checker 5", "Main", "ShowSteps"))
    End Sub

    <Fact>
    Public Sub ToolbarDuplicateFileFinder_StartsItFromTheProgramsFolder()
        Dim before As List(Of Integer) = Finders()
        ' Comparing with the list taken before the click isolates the one new process. Three
        ' seconds later it must still be running, showing it started properly, and it is then
        ' killed.
        ClickToolbar("Duplicate File Finder")
        WaitFor(Function() Finders().Except(before).Any())
        Dim started As Process = Process.GetProcessById(Finders().Except(before).Single())
        Threading.Thread.Sleep(3000)
        Assert.False(started.HasExited)
        started.Kill()
    End Sub

    ''' <summary>The processes that run DuplicateFileFinder.exe.</summary>
    Private Shared Function Finders() As List(Of Integer)
        Dim found As New List(Of Integer)
        ' On Linux every numeric folder under /proc is a process id, and its cmdline file holds
        ' that process's command line, which is searched here for the program's file name.
        For Each folder As String In Directory.GetDirectories("/proc")
            Dim id As Integer
            If Integer.TryParse(Path.GetFileName(folder), id) AndAlso File.Exists(folder & "/cmdline") AndAlso File.ReadAllText(folder & "/cmdline").Contains("DuplicateFileFinder.exe") Then found.Add(id)
        Next
        Return found
    End Function

    <Fact>
    Public Sub ReminderTimer_ShowsTheReminderAndStartsAgain()
        Dim shown As List(Of String) = Answer("Register Space Checker 5...", "No")
        ' A tick must show the reminder and leave the timer enabled for the next one.
        Raise(form.tmrAnnoy, "OnTick", EventArgs.Empty)
        Assert.Equal(New String() {"Register Space Checker 5..."}, shown)
        Assert.True(form.tmrAnnoy.Enabled)
    End Sub

    <Fact>
    Public Sub Closing_StopsARunningScanAndShowsTheSplash()
        form.cboPath.Text = "/usr"
        form.btnScan.PerformClick()
        WaitFor(Function() form.staProgress.Panels(0).Text.StartsWith("Scanning: /usr/"))
        ' The splash answer is arranged before Close, because closing the main window shows the
        ' splash. Following the splash link opens the steps window again, which is closed next.
        Dim closingSplash As List(Of String) = CloseSplash()
        form.Close()
        CloseSteps()
        Assert.Equal(New String() {"Space Checker 5..."}, closingSplash)
        ' searchThread is read through reflection and must have ended by the time Close returns.
        Assert.False(CType(Field(form, "searchThread"), Threading.Thread).IsAlive)
        Assert.True(form.IsDisposed)
    End Sub

End Class

''' <summary>The size text of the grid's rows.</summary>
Public Class SpaceCheckerSizeTextTests

    ''' <summary>
    ''' The unit changes at each power of 1024. 1048575 bytes is 1023.999 KB, which the format
    ''' rounds to 1,024.00 while the unit stays KB; 1610612736 is 1.5 times 1073741824, so it shows
    ''' as 1.50 GB.
    ''' </summary>
    <Theory>
    <InlineData(1023L, "1,023.00 bytes")>
    <InlineData(1024L, "1.00 KB")>
    <InlineData(1048575L, "1,024.00 KB")>
    <InlineData(1048576L, "1.00 MB")>
    <InlineData(1610612736L, "1.50 GB")>
    Public Sub ConvertNum_PicksTheUnitBySize(ByVal bytes As Long, ByVal text As String)
        ' convertNum is a private instance method, so it is found with the NonPublic and Instance
        ' flags and invoked on a fresh form.
        Dim convertNum = GetType(frmMain).GetMethod("convertNum", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Assert.Equal(text, convertNum.Invoke(New frmMain, New Object() {bytes}))
    End Sub

End Class
