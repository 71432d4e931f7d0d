Imports DuplicateFileFinder

''' <summary>
''' Duplicate File Finder's jobs, driven through its main form on a tree holding three copies of
''' one text file (start folder, a subfolder and a subfolder below it), a unique text file, a
''' pair of equal data files and a link from the deepest folder back to the start.
''' </summary>
Public Class DuplicateFileFinderTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance, and so a fresh tree under its own GUID-named folder, for each
    ''' test, then calls Dispose. A test that deletes a file therefore leaves the other tests' trees
    ''' whole.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "dff-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly form As New frmMain

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(root, "a", "b"))
        Directory.CreateDirectory(Path.Combine(root, "c"))
        File.WriteAllText(Path.Combine(root, "one.txt"), "same text")
        File.WriteAllText(Path.Combine(root, "a", "two.txt"), "same text")
        File.WriteAllText(Path.Combine(root, "a", "b", "three.txt"), "same text")
        File.WriteAllText(Path.Combine(root, "a", "unique.txt"), "only once")
        File.WriteAllText(Path.Combine(root, "c", "first.dat"), "pair")
        File.WriteAllText(Path.Combine(root, "a", "b", "second.dat"), "pair")
        ' The link points from the deepest folder back to the start, making a loop. The groups
        ' expected below list each copy once, so a search must not reach files a second time
        ' through it.
        Link(root, Path.Combine(root, "a", "b", "back"))
        form.Show()
        ' The form is shown and waited on here, so every test starts from a visible, idle window.
        WaitFor(Function() form.Visible)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' Deleting recursively also removes the link and any file a test left behind.
        Directory.Delete(root, True)
    End Sub

    Private Sub Search(ByVal location As String, ByVal fileType As String)
        form.cboLocation.Text = location
        form.cboFileType.Text = fileType
        form.btnSearch.PerformClick()
        ' The search button's caption changes while a scan runs, since a second press stops it.
        ' Waiting for the caption to read Search again is how the helper knows the scan has ended.
        WaitFor(Function() form.btnSearch.Text = "Search")
    End Sub

    Private Function Groups() As List(Of List(Of String))
        Dim found As New List(Of List(Of String))
        ' Each group becomes its sorted bare file names, so the assertions need neither full paths
        ' nor the order found. A group of one.txt, a/two.txt and a/b/three.txt becomes one.txt,
        ' three.txt, two.txt.
        For Each item As DuplicateItem In form.lstResults.Items
            Dim names As New List(Of String)
            For Each name As String In item.Files
                names.Add(Path.GetFileName(name))
            Next
            names.Sort()
            found.Add(names)
        Next
        Return found
    End Function

    <Fact>
    Public Sub Start_ShowsHelpAndFlatCombosUnregistered()
        Assert.StartsWith("Select a drive or directory to scan", form.lblHelp.Text)
        Assert.Equal(FlatStyle.Flat, form.cboLocation.FlatStyle)
        Assert.Equal(FlatStyle.Flat, form.cboFileType.FlatStyle)
        Assert.False(vars.registered)
        Assert.Equal("Ready...", form.staProgress.Text)
    End Sub

    <Fact>
    Public Sub Browse_AddsAndSelectsTheChosenFolder()
        form.BrowseLocation.SelectedPath = root
        ' The answer is arranged before the index is set, because picking item 0 opens the folder
        ' dialog within that assignment. Afterwards the chosen folder is the second item and is
        ' selected.
        Dim answered As List(Of String) = Answer("Browse For Folder", "OK")
        form.cboLocation.SelectedIndex = 0
        Assert.Equal(New String() {"Browse For Folder"}, answered)
        Assert.Equal(root, form.cboLocation.Text)
        Assert.Equal(2, form.cboLocation.Items.Count)
        Assert.Equal(1, form.cboLocation.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Search_ListsEveryGroupOfIdenticalFiles()
        Search(root, "*.* - All Files")
        ' The label counts groups, not files: the text group of three and the data pair give 2.
        Assert.Equal("Found 2 duplicate files in: " & root, form.lblInfo.Text)
        Assert.Equal("Ready...", form.staProgress.Text)
        Dim found As List(Of List(Of String)) = Groups()
        Assert.Equal(2, found.Count)
        Assert.Contains(New List(Of String) From {"one.txt", "three.txt", "two.txt"}, found)
        Assert.Contains(New List(Of String) From {"first.dat", "second.dat"}, found)
    End Sub

    <Theory>
    <InlineData("*.txt - Text Files", "one.txt")>
    <InlineData("*.dat", "first.dat")>
    Public Sub Search_TakesTheMaskBeforeTheDescription(ByVal fileType As String, ByVal member As String)
        ' Only the mask before " - " is searched on, so each case finds just its own group and the
        ' label turns singular.
        Search(root, fileType)
        Assert.Equal("Found 1 duplicate file in: " & root, form.lblInfo.Text)
        Assert.Contains(member, Groups()(0))
    End Sub

    <Fact>
    Public Sub Search_WithAnEmptyFieldAsksForInput()
        ' An empty file type must stop the search at a prompt, leaving the result list empty.
        Dim answered As List(Of String) = Answer("Missing input...", "OK")
        Search(root, "")
        Assert.Equal(New String() {"Missing input..."}, answered)
        Assert.Equal(0, form.lstResults.Items.Count)
    End Sub

    ''' <summary>Starts a scan of every file below /usr, which takes a while, and waits until it runs.</summary>
    Private Sub StartLongScan()
        form.cboLocation.Text = "/usr"
        form.cboFileType.Text = "*.*"
        form.btnSearch.PerformClick()
        ' Waiting for a Scanning: /usr/ status makes sure the search thread is running before the
        ' test presses a button against it.
        WaitFor(Function() form.staProgress.Text.StartsWith("Scanning: /usr/"))
    End Sub

    <Fact>
    Public Sub Stop_CancelsARunningScan()
        StartLongScan()
        ' The same button now stops the scan. The checks that follow run with no wait, so the stop
        ' has to finish before the click returns.
        form.btnSearch.PerformClick()
        Assert.Equal("User cancelled scan...", form.lblInfo.Text)
        Assert.Equal("Search", form.btnSearch.Text)
        Assert.False(form.searchThread.IsAlive)
        Assert.Equal("Ready...", form.staProgress.Text)
    End Sub

    <Fact>
    Public Sub SelectingAGroup_ListsItsFiles()
        Search(root, "*.dat")
        form.lstResults.SelectedIndex = 0
        Assert.Equal(2, form.lstDuplicates.Items.Count)
        Assert.Contains(Path.Combine(root, "c", "first.dat"), form.lstDuplicates.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub DeleteKey_RemovesTheChosenFileFromDiskAndList()
        Search(root, "*.txt")
        form.lstResults.SelectedIndex = 0
        ' The second of the three text copies is chosen; after deleting it, two copies remain in
        ' the list.
        Dim chosen As String = CStr(form.lstDuplicates.Items(1))
        form.lstDuplicates.SetSelected(1, True)
        Dim answered As List(Of String) = Answer("Delete file?", "Yes")
        Raise(form.lstDuplicates, "OnKeyUp", New KeyEventArgs(Keys.Delete))
        Assert.Equal(New String() {"Delete file?"}, answered)
        Assert.False(File.Exists(chosen))
        Assert.DoesNotContain(chosen, form.lstDuplicates.Items.Cast(Of String))
        Assert.Equal(2, form.lstDuplicates.Items.Count)
    End Sub

    <Fact>
    Public Sub DoubleClick_HandsTheFileToTheOpener()
        ' The opener log is set up before the search, so the double-click's hand-off can be read
        ' back as one entry: the selected full path.
        Dim log As String = OpenerLog(root)
        Search(root, "*.dat")
        form.lstResults.SelectedIndex = 0
        form.lstDuplicates.SetSelected(0, True)
        Raise(form.lstDuplicates, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(New String() {CStr(form.lstDuplicates.Items(0))}, Opened(log, 1))
    End Sub

    <Fact>
    Public Sub CloseButton_StopsARunningScanAndClosesTheProgram()
        StartLongScan()
        ' Closing mid-scan must both end the search thread and dispose the form before the click
        ' returns.
        form.btnClose.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.False(form.searchThread.IsAlive)
    End Sub

End Class
