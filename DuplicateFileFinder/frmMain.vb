Imports System.IO
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports DuplicateFileFinder.vbAccelerator.Components.Controls

Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Vars and procedures..."

    'Application entry point
    <STAThread()> Public Shared Sub Main()
        ' STAThread is required for Windows Forms and for showing the folder browser dialog.
        Application.Run(New frmMain)
    End Sub


#Region "Create global instances"

    Public directory As String, fileMask As String

    Dim directories As String(), files As String()

    Dim list As Collection

    Dim flHashTable As FileList

    Public searchThread As Thread

    ''' <summary>
    ''' Runs on searchThread. Hashes the starting directory's own files, recurses into
    ''' subdirectories, then has showResults fill lstResults with one entry per duplicate group.
    ''' The controls are changed on the form's own thread (Invoke): under Mono they fail when
    ''' another thread changes them.
    ''' </summary>
    Private Sub threadProcedure()
        Me.Invoke(New MethodInvoker(Sub() Me.lblInfo.Text = "Scanning: " + directory))
        Me.Invoke(New MethodInvoker(Sub() Me.staProgress.Text = "Scanning: " & Me.directory & "..."))

        files = New String() {}
        Try
            files = System.IO.Directory.GetFiles(Me.directory, fileMask)
        Catch err As UnauthorizedAccessException
        Catch err2 As DirectoryNotFoundException
        End Try

        For Each strFileName As String In files
            ' IsFileLocked opens with FileMode.Open and the default read/write access, so
            ' read-only files and files another process holds open also count as locked and are
            ' not hashed.
            If Not IsFileLocked(strFileName) Then
                createHash(strFileName)
            End If
        Next

        recurseDirectories(Me.directory)

        Me.Invoke(New MethodInvoker(AddressOf showResults))
    End Sub

    Private Sub showResults()
        Dim i As Integer

        Me.lstResults.Items.Clear()
        flHashTable.ExterminateNonDuplicates()
        Dim dicFiles As Hashtable = Me.flHashTable.HashTable


        ' VB array bounds are inclusive, so both arrays hold Count + 1 slots and the last stays
        ' Nothing; the check below skips it. Keys and Values of one Hashtable enumerate in the
        ' same order, so hashes(i) is the hash whose group is groups(i).
        Dim hashes(dicFiles.Keys.Count) As String
        dicFiles.Keys.CopyTo(hashes, 0)
        Dim groups(dicFiles.Keys.Count) As Collection
        dicFiles.Values.CopyTo(groups, 0)

        For i = hashes.Length - 1 To 0 Step -1
            If Not groups(i) Is Nothing Then
                Dim list As Collection = groups(i)
                ' Collection is 1-based, so list(1) is the first path in the group and serves as
                ' its display name.
                Me.lstResults.Items.Add(New DuplicateItem(hashes(i), CStr(list(1)), list))
            End If
        Next

        ' Count is the number of hash groups, not the number of files.
        If dicFiles.Count = 1 Then
            Me.lblInfo.Text = "Found " & dicFiles.Count & " duplicate file in: " & directory
        Else
            Me.lblInfo.Text = "Found " & dicFiles.Count & " duplicate files in: " & directory
        End If

        Me.btnSearch.Text = "Search"
        Me.staProgress.Text = "Ready..."
        Me.MaximizeBox = True

    End Sub

    Private Function IsFileLocked(ByVal strFilename As String) As Boolean
        Dim fStream As FileStream

        Try
            fStream = New FileStream(strFilename, FileMode.Open)
        Catch ex As Exception
            ' Any failure to open counts as locked, including a missing file.
            Return True
        Finally
            ' fStream stays Nothing when the constructor threw.
            If Not fStream Is Nothing _
               AndAlso fStream.CanRead Then fStream.Close()
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Depth first: hashes each subdirectory's matching files, then descends into it. The starting
    ''' directory's own files are hashed by the caller. Unreadable or vanished directories give
    ''' empty arrays and are passed over.
    ''' </summary>
    Public Sub recurseDirectories(ByVal searchDirectory As String)
        Dim subDirectory As String

        ' For Each reads the array once when the loop starts, so the recursive call reassigning
        ' this shared field does not disturb the loop above it.
        directories = New String() {}
        Try
            directories = System.IO.Directory.GetDirectories(searchDirectory)
        Catch err As UnauthorizedAccessException
        Catch err2 As DirectoryNotFoundException
        End Try

        'Recursive call for each subdirectory.
        For Each subDirectory In directories
            ' A folder that links elsewhere (a reparse point; under Linux a symbolic link, which
            ' may lead back up the tree) is passed over: its files would show as their own copies.
            If (File.GetAttributes(subDirectory) And FileAttributes.ReparsePoint) <> 0 Then Continue For
            Me.Invoke(New MethodInvoker(Sub() Me.staProgress.Text = "Scanning: " & subDirectory & "..."))

            ' Reset first so a failed GetFiles leaves an empty list instead of the previous
            ' directory's files being hashed again.
            files = New String() {}
            Try
                files = System.IO.Directory.GetFiles(subDirectory, fileMask)
            Catch err As UnauthorizedAccessException
            Catch err2 As DirectoryNotFoundException
            End Try

            Dim strFileName As String
            For Each strFileName In files
                If Not IsFileLocked(strFileName) Then
                    createHash(strFileName)
                End If
            Next

            recurseDirectories(subDirectory) '*****recursion here*****

        Next

    End Sub

#End Region 'Create global instances

#End Region 'Vars and procedures...

#Region "Custom Drawing of Panels..."

    Private Sub pnlLeft_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlLeft.Paint

        Dim g As Graphics = Me.pnlLeft.CreateGraphics
        Dim rect As New RectangleF(0, 0, Me.pnlLeft.Width, Me.pnlLeft.Height)

        g.TextRenderingHint = TextRenderingHint.AntiAlias

        'Custom Brush creation for vertical gradient...
        Dim br As New LinearGradientBrush(rect, clrBeginGradient, clrEndGradient, LinearGradientMode.Vertical)
        g.FillRectangle(br, rect)

        'Draw inner lines...
        Dim cInner As New Pen(Color.White)
        Dim cOuter As New Pen(Color.FromKnownColor(KnownColor.ControlDark))
        g.DrawRectangle(cInner, rect.Top + 1, rect.Top, rect.Width, rect.Height)
        g.DrawRectangle(cOuter, rect.Top, rect.Top - 1, rect.Width - 1, rect.Height)

        'All subsequent graphics drawn here...
        g.DrawString("Search Location:", fFont10, fBrush, 5, 5)
        ' Placed below the location combo, offset by its height.
        g.DrawString("Files of Type:", fFont10, fBrush, 5, 40 + Me.cboLocation.Height)

        g.DrawString("Help", fFont18, fBrush, 5, 190)

        br.Dispose()
        cInner.Dispose()
        cOuter.Dispose()
        g.Dispose()
    End Sub


    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.pnlLeft.Height = Me.Height - Me.pnlTop.Height - 55
        Me.pnlLeft.Invalidate()
        Me.pnlTop.Invalidate()
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fc As vbAccelerator.Components.Controls.FlatControl
        fc = New vbAccelerator.Components.Controls.FlatControl()
        fc.Attach(Me.cboLocation)
        Dim fc2 As vbAccelerator.Components.Controls.FlatControl
        fc2 = New vbAccelerator.Components.Controls.FlatControl()
        fc2.Attach(Me.cboFileType)

        Me.lblHelp.Text = "Select a drive or directory to scan" + vbCrLf + _
                          "in ""Search Location""." + vbCrLf + _
                          "" + vbCrLf + _
                          "Select the type of file to scan." + vbCrLf + _
                          "(Format = *.ext) All files = *.*" + vbCrLf + _
                          "" + vbCrLf + _
                          "Click files found in top panel" + vbCrLf + _
                          "to reveal duplicates in bottom panel." + vbCrLf + _
                          "" + vbCrLf + _
                          "To delete, select file in bottom panel," + vbCrLf + _
                          "remove using delete key."

        Me.lblHelp.BackColor = vars.clrBeginGradient
        Me.Label1.BackColor = vars.clrBeginGradient

        'Call check registration function from vars module...
        CheckRegistration()

    End Sub

    Private Sub pnlTop_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pnlTop.Paint
        Dim g As Graphics = Me.pnlTop.CreateGraphics
        Dim rect As New RectangleF(0, 0, Me.pnlTop.Width, Me.pnlTop.Height)

        'Setting Text Rendering...
        g.TextRenderingHint = TextRenderingHint.AntiAlias

        'Custom Brush creation for vertical gradient...
        Dim br As New LinearGradientBrush(rect, clrBeginGradient, clrEndGradient, LinearGradientMode.Vertical)
        g.FillRectangle(br, rect)

        'Measure the text size
        Dim titleSize, textNum As SizeF
        titleSize = g.MeasureString("Duplicate File Finder", fFont18)
        textNum = g.MeasureString("5", fFont5)

        'Draw inner lines...
        Dim cInner As New Pen(Color.White)
        Dim cOuter As New Pen(Color.FromKnownColor(KnownColor.ControlDark))
        g.DrawRectangle(cInner, rect.Top + 1, rect.Top + 1, rect.Width, rect.Height)
        g.DrawRectangle(cOuter, rect.Top, rect.Top, rect.Width - 1, rect.Height - 1)

        'OK, we have the sizes of the text, but we need to get them to appropriate spots
        'on the screen...
        Dim text5Position As New Point(titleSize.Width / 2, titleSize.Height)

        'Subtract half the total width from the center of the string from the cetnter
        'of the draw rectangle.  This puts the actual start position to the left or right of
        'the exact center...fitting the full string across the center.
        'Same thing, but vertically
        text5Position.Offset(-textNum.Width / 2, -textNum.Height / 2)

        'Draw the '5' with the large font, using a white brush at the computed location
        g.DrawString("5", vars.fFont5, System.Drawing.Brushes.White, titleSize.Width - 5, text5Position.Y)

        'Same thing for the build number
        textNum = g.MeasureString("Build " & vars.OurVersion, fFont07)
        ' Centres the build text under the middle of the title: a 200-wide title and 60-wide text
        ' give x = 100 - 30 = 70.
        Dim buildPosition As New Point(titleSize.Width / 2, titleSize.Height + 10)
        buildPosition.Offset(-textNum.Width / 2, -textNum.Height / 2)

        'Draw the title and the build number...
        g.DrawString("Duplicate File Finder", fFont18, fBrush, 5, 10)
        g.DrawString("Build " & vars.OurVersion, fFont07, vars.fBrush, buildPosition.X, buildPosition.Y)

        textNum = g.MeasureString("Melvozo", fFont18)
        g.DrawString("Melvozo", fFont18, fBrush, Me.pnlTop.Width - textNum.Width - 5, Me.pnlTop.Height / 2)

        br.Dispose()
        cInner.Dispose()
        cOuter.Dispose()
        g.Dispose()
    End Sub

    Private Sub cboLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLocation.SelectedIndexChanged
        If cboLocation.Text = "(Browse...)" Then
            On Error Resume Next
            BrowseLocation.ShowDialog()
            ' Adding the path and selecting it raises SelectedIndexChanged again. The text is then
            ' no longer "(Browse...)", so the dialog does not reopen.
            If Not BrowseLocation.SelectedPath = "" Then
                vars.SearchDir = BrowseLocation.SelectedPath
                cboLocation.Text = vars.SearchDir
                Me.cboLocation.Items.Add(Me.cboLocation.Text)
                Me.cboLocation.SelectedIndex = Me.cboLocation.Items.Count - 1
            End If
        End If
    End Sub

#End Region

#Region "Under Active Development..."

    Private Sub lstDuplicates_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstDuplicates.KeyUp
        If Me.lstDuplicates.SelectedItem IsNot Nothing Then
            If e.KeyCode = Keys.Delete Then
                Dim returnValue As MsgBoxResult
                If Me.lstDuplicates.SelectedItems.Count > 1 Then
                    returnValue = MsgBox("Do you really want to delete the selected files?", CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, MsgBoxStyle), "Delete files?")
                Else
                    returnValue = MsgBox("Do you really want to delete:" & vbNewLine & Me.lstDuplicates.Items.Item(Me.lstDuplicates.SelectedIndex).ToString, CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, MsgBoxStyle), "Delete file?")
                End If
                If returnValue = MsgBoxResult.Yes Then
                    ' Every item is a path string, added in lstResults_SelectedIndexChanged. A file
                    ' that could not be deleted is unselected, so it stays in the lists below.
                    For Each fileToDelete As String In New ArrayList(Me.lstDuplicates.SelectedItems)
                        Try
                            File.Delete(fileToDelete)

                        Catch err As UnauthorizedAccessException
                            Me.lstDuplicates.SelectedItems.Remove(fileToDelete)
                        Catch err2 As FileNotFoundException

                        End Try
                    Next

                    ' SelectedIndices shrinks after each RemoveAt, so index 0 always names the
                    ' next selected item. When the removed path is the display name of the
                    ' selected group, that group leaves the top list too.
                    While Me.lstDuplicates.SelectedIndices.Count > 0
                        If Me.lstResults.SelectedIndex > -1 Then
                            If Me.lstDuplicates.Items.Item(Me.lstDuplicates.SelectedIndices.Item(0)).ToString = Me.lstResults.Items.Item(Me.lstResults.SelectedIndex).ToString Then
                                Me.lstResults.Items.RemoveAt(Me.lstResults.SelectedIndex)
                            End If
                        End If
                        Me.lstDuplicates.Items.RemoveAt(Me.lstDuplicates.SelectedIndices.Item(0))
                    End While

                End If
            End If
        End If
    End Sub

    Private Sub lstDuplicates_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDuplicates.DoubleClick
        If Me.lstDuplicates.SelectedItem IsNot Nothing Then
            Try
                Opener.Open("""" & Me.lstDuplicates.Items.Item(Me.lstDuplicates.SelectedIndex).ToString & """")
            Catch err As UnauthorizedAccessException
                MsgBox("You do not have sufficient privalages to access the specified file.", MsgBoxStyle.Critical, "Error...")
            Catch err2 As FileNotFoundException
                MsgBox("The file was not found.", CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Error...")
            Catch err3 As System.ComponentModel.Win32Exception
                ' Process.Start throws this for a file it cannot open: missing, or with no program for it.
                MsgBox(err3.Message, MsgBoxStyle.Critical, "Error...")
            End Try
        End If
    End Sub

    Public Sub createHash(ByVal file As String)
        Dim value As String
        Me.Invoke(New MethodInvoker(Sub() Me.staProgress.Text = "Scanning: " & file))

        'Custom generating a hash table passed in the file to open and create some hash values
        ' Using closes the file even when reading fails or Stop aborts the scan during hashing.
        Using toOpen As New FileStream(file, FileMode.Open, FileAccess.Read)
            Dim hash As Byte(), sha As New SHA1Managed(), hashV As String
            hash = sha.ComputeHash(toOpen)
            For Each value In hash
                hashV = hashV & Hex(value)
            Next value
            ' Files with identical content give the same hash string and so land under the same key.
            Me.flHashTable.Add(hashV, file)
        End Using
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The button caption is the state: "Search" starts a scan, anything else stops it.
        ' threadProcedure sets it back to "Search" when the scan finishes.
        If Me.btnSearch.Text = "Search" Then
            ' A fresh list per search keeps groups from an earlier scan out of the new results.
            flHashTable = New FileList
            If cboLocation.Text.Trim = "" Or cboFileType.Text.Trim = "" Then
                MsgBox("Please enter a location to search in and a file type to search for.", MsgBoxStyle.Exclamation, "Missing input...")
                Exit Sub
            End If

            staProgress.Visible = True
            Me.btnSearch.Text = "Stop"
            directory = cboLocation.Text
            ' "*.txt - Text Files" splits on the first space to "*.txt". A typed mask with no dash
            ' after its first character is used as it stands.
            If cboFileType.Text.IndexOf("-") > 0 Then
                fileMask = cboFileType.Text.Split(" "c)(0)
            Else
                fileMask = cboFileType.Text
            End If

            Me.lstResults.Items.Clear()
            Me.lstDuplicates.Items.Clear()
            searchThread = New Thread(New ThreadStart(AddressOf threadProcedure))
            searchThread.Start()
            Return
        End If

        Me.btnSearch.Text = "Search"
        Me.lblInfo.Text = "User cancelled scan..."

        If searchThread.IsAlive Then
            searchThread.Abort()
            ' Join waits until the aborted thread has ended before the status is reset.
            searchThread.Join()
            ' An update the scan had asked for runs now, before the status is reset.
            Application.DoEvents()
        End If

        Me.staProgress.Text = "Ready..."
        Me.staProgress.Refresh()

    End Sub

    Private Sub lstResults_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstResults.SelectedIndexChanged
        If Me.lstResults.SelectedItem IsNot Nothing Then
            ' The bottom list is rebuilt from the selected group's Files each time the selection
            ' changes.
            Me.lstDuplicates.Items.Clear()
            Dim item As DuplicateItem
            item = CType(Me.lstResults.SelectedItem, DuplicateItem)
            For Each fileName As String In item.Files
                Me.lstDuplicates.Items.Add(fileName)
            Next

        End If

    End Sub

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' A running scan is stopped first: it changes the form's controls, which are gone once the
        ' form has closed.
        If searchThread IsNot Nothing AndAlso searchThread.IsAlive Then
            searchThread.Abort()
            searchThread.Join()
        End If
    End Sub

End Class
