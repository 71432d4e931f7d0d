Option Strict On
Option Explicit On 

Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Text
Imports System.Threading
Imports draleLin
Imports eldaVik
Imports System.Drawing.Drawing2D

Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' initTable must run before frmMain_Load, because the view controls are built from dtDrive and
    ''' dtDir. The thread is only created here, and IsAlive stays False until it is started.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        initTable()
        searchThread = New System.Threading.Thread(AddressOf threadProcedure)

    End Sub

#End Region

#Region "Variables"

    Private dtDrive As Drive.DriveDataTable
    Private dtDir As Drive.DirectoryDataTable
    Private searchThread As Thread
    Private directories As String()
    Private files As String()
    Private directory As String
    Private driveSize As Long
    Private foldersScanned As Long

#Region "API's"

    Private Declare Function GetDriveType Lib "kernel32" Alias "GetDriveTypeA" _
    (ByVal nDrive As String) As Integer


    Private Declare Function GetVolumeInformation Lib "kernel32.dll" Alias _
    "GetVolumeInformationA" (ByVal lpRootPathName As String, _
    ByVal lpVolumeNameBuffer As StringBuilder, _
    ByVal nVolumeNameSize As Integer, _
    ByVal lpVolumeSerialNumber As Integer, _
    ByVal lpMaximumComponentLength As Integer, _
    ByVal lpFileSystemFlags As Integer, _
    ByVal lpFileSystemNameBuffer As StringBuilder, _
    ByVal nFileSystemNameSize As Integer) As Long


    Private Declare Function GetDiskFreeSpaceEx Lib "kernel32" Alias "GetDiskFreeSpaceExA" _
                        (ByVal lpRootPathName As String, ByRef lpFreeBytesAvailableToCaller As Long, _
                        ByRef lpTotalNumberOfBytes As Long, _
                        ByRef lpTotalNumberOfFreeBytes As Long) As Long

#End Region

#End Region

    Shared Sub Main()
        Application.Run(New frmMain)
    End Sub

    Friend Property CurrentDirectory() As String
        Get
            Return prpstrCurrentDirectory
        End Get
        Set(ByVal Value As String)
            prpstrCurrentDirectory = Value
        End Set
    End Property

    Private prpstrCurrentDirectory As String
    Private sizeofFolder As Long
    Private Sub initTable()

        dtDrive = New Drive.DriveDataTable
        dtDir = New Drive.DirectoryDataTable

    End Sub

    ''' <summary>
    ''' Returns the total file bytes under di, including all subfolders. sizeofFolder is a class
    ''' field that also collects every file length and is never reset here. If an access, not-found
    ''' or IO error occurs, the bytes counted before the error are still returned.
    ''' </summary>
    Private Function recurseSubDirectories(ByVal di As DirectoryInfo) As Long

        Dim sizeOfDirectory As Long
        ' Loop through all of the files in the directory passed in.
        Try
            Dim fsi As FileSystemInfo

            For Each fsi In di.GetFileSystemInfos
                If TypeOf fsi Is FileInfo Then
                    Dim fi As FileInfo
                    fi = CType(fsi, FileInfo)
                    sizeOfDirectory += fi.Length
                    sizeofFolder += fi.Length
                    ' A folder that links elsewhere (a reparse point; under Linux a symbolic link,
                    ' which may lead back up the tree) is not entered: its space counts where it lies.
                ElseIf (fsi.Attributes And FileAttributes.ReparsePoint) = 0 Then

                    foldersScanned += 1

                    ' Panel 1 is the folder-count panel and panel 0 the status text, both added in
                    ' frmMain_Load. They must exist before a scan runs.
                    Invoke(New MethodInvoker(Sub() staProgress.Panels(1).Text = "Folders scanned: " & foldersScanned))
                    Dim childDi As DirectoryInfo
                    childDi = CType(fsi, DirectoryInfo)

                    Invoke(New MethodInvoker(Sub() staProgress.Panels(0).Text = "Scanning: " & childDi.FullName))
                    sizeOfDirectory += recurseSubDirectories(childDi)

                End If
            Next fsi


        Catch unAuth As System.UnauthorizedAccessException

        Catch dnf As System.IO.DirectoryNotFoundException

        Catch ex As System.IO.IOException

            ' Only an IO error whose message starts with this text clears the results and prompts
            ' for media. Any other IO error is ignored, and the partial size is returned.
            If ex.Message.StartsWith("The device is not ready.") Then
                dtDir.Rows.Clear()
                MsgBox("The drive you are attempting to scan has no media currently inserted." & vbCrLf & "Please insert media and try again.", MsgBoxStyle.Exclamation)
                Exit Try
            End If

        End Try

        Return sizeOfDirectory

    End Function
    ''' <summary>
    ''' driveSize holds the used bytes (total minus free), so this is a share of used space.
    ''' Example: a 5 GB folder on a drive with 20 GB used gives 25. Because this is Double division,
    ''' a driveSize of zero yields Infinity or NaN instead of an exception.
    ''' </summary>
    Private Function calculatePercentage(ByVal fileSize As Long) As Double
        Return (fileSize / driveSize) * 100
    End Function

#Region "Form Events"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        vars.CheckRegistration()
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        loadToolbarButtons()

        'Add the panels for the status text and the folder count.
        staProgress.Panels.Add("Ready...")
        ' Index 0 holds the status text and index 1 the folder count. recurseSubDirectories writes
        ' to both by index.
        staProgress.Panels.Item(0).Width = 800
        staProgress.Panels.Add("")
        staProgress.Panels.Item(1).Width = 150

        Dim myControl As uctlViewBase
        Dim viewPanel As uctlViewBase

        'First get our view control in the panel.
        viewPanel = New uctlGridView(dtDrive, dtDir)
        pnlView.Controls.Add(viewPanel)
        viewPanel.Dock = DockStyle.Fill
        strView = "View - " & viewPanel.DisplayText

        viewPanel = New uctlBarChart(dtDrive, dtDir)
        pnlView.Controls.Add(viewPanel)
        viewPanel.Visible = False

        viewPanel = New uctlPieChart(dtDrive, dtDir)
        pnlView.Controls.Add(viewPanel)
        viewPanel.Visible = False

        ' One menu item is added per view, in the order the views were added to pnlView.
        For Each myControl In pnlView.Controls
            mnuView.MenuItems.Add(myControl.MenuName, AddressOf Me.contextHandler_Click)
        Next

        Dim flatCbo As New vbAccelerator.Components.Controls.FlatControl
        flatCbo.Attach(cboPath)

        'Add the fixed drives and the CD-ROM drives to the tree view and the path list.
        Dim aDrive As String
        Dim logicalDrives() As String
        logicalDrives = System.IO.Directory.GetLogicalDrives   'drive array contains all the logical drives
        For Each aDrive In logicalDrives
            If GetDriveType(aDrive) = 3 Then        'fixed drive
                loadTreeView(aDrive, 1)             'load the treeview
                cboPath.Items.Add(aDrive)           'add the drive to the path list
            ElseIf GetDriveType(aDrive) = 5 Then    'CD-ROM drive
                loadTreeView(aDrive, 2)
                cboPath.Items.Add(aDrive)
            End If
        Next

        'Show the registration form...
        If Not vars.registered Then
            Dim dlgAnnoy As New frmAnnoy
            dlgAnnoy.ShowDialog()
        End If

        Dim dlgSplash As New frmSplash
        dlgSplash.ShowDialog()

        ' The reminder timer starts only after the startup dialogs close, so it cannot fire during
        ' them. Its interval of 300000 ms is five minutes.
        If Not vars.registered Then
            tmrAnnoy.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' type 1 uses image 2 for a fixed drive, and any other value uses image 3 for a CD drive. The
    ''' drive text becomes the root of each node's FullPath.
    ''' </summary>
    Private Sub loadTreeView(ByVal strDrive As String, ByVal type As Integer)
        Dim tn As New TreeNode

        If type = 1 Then
            'Code for the drive node
            tn.ImageIndex = 2
            tn.SelectedImageIndex = 2
            tn.Text = strDrive
            tvwFolders.Nodes.Add(tn)
            'Code to add the first child...going to blank so it visually displays the + or - depending upon drive...
            tn.Nodes.Add("")

        Else
            'Code for the drive node
            tn.ImageIndex = 3
            tn.SelectedImageIndex = 3
            tn.Text = strDrive
            tvwFolders.Nodes.Add(tn)
            'Code to add the first child...going to blank so it visually displays the + or - depending upon drive...
            tn.Nodes.Add("")

        End If
    End Sub

#End Region

#Region "User Click Functions..."

    Private Sub cboPath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPath.SelectedIndexChanged

        GetDrive(cboPath.Text)
    End Sub

    Private Sub GetDrive(ByVal strDrive As String)
        Dim SerialNumber As Integer
        Dim MaximumComponentLength As Integer
        Dim FileSystemFlags As Integer
        Dim lngFreeSpace As Long
        Dim lngAvailableSpace As Long
        Dim lngTotalSpace As Long
        Dim freeSpaceGB As Double
        Dim driveSpaceGB As Double

        Try
            GetDiskFreeSpaceEx(strDrive, lngAvailableSpace, lngTotalSpace, lngFreeSpace)
            ' Used bytes, which calculatePercentage later uses as the denominator for folder
            ' percentages. They are read before the check below, so that a scan on a drive listed
            ' earlier takes that drive's used space and not the one last picked.
            driveSize = lngTotalSpace - lngFreeSpace

            'See if the object is already there.
            Dim driveRow As Drive.DriveRow
            ' A drive that already has a row gets no second one, so each drive letter appears at
            ' most once.
            For Each driveRow In dtDrive.Rows
                If driveRow.DriveLetter = strDrive Then
                    Exit Sub
                End If
            Next
            'If still here than create new row...
            Const MaxFileSystemNameLen As Integer = 256
            Const MaxVolumeNameLen As Integer = 256

            ' Define the string buffers for the volume name and the file system name
            Dim VolNameBuf As New StringBuilder(MaxVolumeNameLen)
            Dim lngCapVolumeName As Integer = VolNameBuf.Capacity

            SerialNumber = 0
            MaximumComponentLength = 0
            FileSystemFlags = 0

            Dim FileSystemNameBuffer As New StringBuilder(MaxFileSystemNameLen)
            Dim lngCapFileSystemName As Integer = FileSystemNameBuffer.Capacity

            freeSpaceGB = convertNumGB(lngFreeSpace)
            driveSpaceGB = convertNumGB(lngTotalSpace)
            ' This check must come before the divisions below. A zero total would produce NaN, and
            ' CInt would then throw.
            If lngTotalSpace = 0 Then
                Throw New NoMediaInDriveException()
            End If
            Dim percentFree As Integer
            ' Example: 100 GB total with 25 GB free gives 25 free and 75 used. CInt rounds to the
            ' nearest whole number.
            percentFree = CInt((lngFreeSpace / lngTotalSpace) * 100)
            Dim percentUsed As Integer
            percentUsed = CInt((driveSize / lngTotalSpace) * 100)


            GetVolumeInformation(strDrive, VolNameBuf, _
            lngCapVolumeName, SerialNumber, _
            MaximumComponentLength, FileSystemFlags, _
            FileSystemNameBuffer, lngCapFileSystemName)

            ' Convert string buffers to VB strings
            Dim VolumeName As String = VolNameBuf.ToString
            ' A volume with no label returns an empty buffer, so a placeholder is shown instead.
            If VolumeName = "" Then
                VolumeName = "(No Volume Name)"
            End If

            dtDrive.AddDriveRow(strDrive, VolumeName, driveSpaceGB, freeSpaceGB, percentUsed & "%", percentFree & "%")


        Catch unAuth As System.UnauthorizedAccessException

        Catch dnf As System.IO.DirectoryNotFoundException

        Catch ex As System.IO.IOException
            ' Only this message text is recognised as a missing disc. Other IO errors leave no row
            ' and show no message.
            If ex.Message.StartsWith("The device is not ready.") Then
                dtDir.Rows.Clear()
                MsgBox("The drive you are attempting to scan has no media currently inserted." & vbCrLf & "Please insert media and try again.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

        Catch ex As NoMediaInDriveException
            dtDir.Rows.Clear()
            MsgBox("The drive you are attempting to scan has no media currently inserted." & vbCrLf & "Please insert media and try again.", MsgBoxStyle.Exclamation)

        Catch ex As Exception
            MsgBox("An unexpected error occured:" & vbCrLf & vbCrLf & ex.ToString)
        End Try

    End Sub

#Region "Clear/ScanningClicks..."

    Private Sub clearItems()
        Dim myControl As uctlViewBase

        For Each myControl In pnlView.Controls
            If TypeOf myControl Is uctlBarChart Then
                CType(myControl, uctlBarChart).DataItems.Clear()
            ElseIf TypeOf myControl Is uctlPieChart Then
                CType(myControl, uctlPieChart).DataItems.Clear()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Scans directory on a new searchThread, from empty views and counters; a scan still running
    ''' is stopped first. The drive's row is read before, since the percentages are shares of its
    ''' used space.
    ''' </summary>
    Private Sub BeginScan()
        If searchThread.IsAlive Then
            searchThread.Abort()
            searchThread.Join()
            ' An update the stopped scan had asked for runs now, before the views are emptied.
            Application.DoEvents()
        End If
        clearItems()
        dtDir.Rows.Clear()
        sizeofFolder = 0
        foldersScanned = 0
        GetDrive(New DirectoryInfo(directory).Root.ToString)
        searchThread = New System.Threading.Thread(AddressOf threadProcedure)
        searchThread.Start()
    End Sub

    ''' <summary>
    ''' Runs on searchThread. Adds to dtDir a row per subfolder of directory with its size and its
    ''' share of the drive's used space, a row for the files lying in directory itself and a
    ''' "Total" row, which the pie chart leaves out. The rows and the status are changed on the
    ''' form's own thread (Invoke): Mono's controls fail when another thread changes them, and the
    ''' views follow the rows as they come.
    ''' </summary>
    Private Sub threadProcedure()
        Dim filesSize As Long

        Invoke(New MethodInvoker(Sub() staProgress.Panels(0).Text = "Scanning: " & directory))
        directories = New String() {}
        files = New String() {}
        Try
            directories = System.IO.Directory.GetDirectories(directory)
            files = System.IO.Directory.GetFiles(directory)
        Catch unAuth As System.UnauthorizedAccessException
        Catch dnf As System.IO.DirectoryNotFoundException
        End Try

        For Each folder As String In directories
            foldersScanned += 1
            Invoke(New MethodInvoker(Sub() staProgress.Panels(1).Text = "Folders scanned: " & foldersScanned))
            Invoke(New Action(Of Integer, String, Long)(AddressOf addDirectoryRow), 0, folder, recurseSubDirectories(New DirectoryInfo(folder)))
        Next

        For Each file As String In files
            Try
                filesSize += New FileInfo(file).Length
            Catch ex As System.IO.IOException
            End Try
        Next
        sizeofFolder += filesSize
        Invoke(New Action(Of Integer, String, Long)(AddressOf addDirectoryRow), 1, "Files in " & directory, filesSize)
        Invoke(New Action(Of Integer, String, Long)(AddressOf addDirectoryRow), 2, "Total", sizeofFolder)

        Invoke(New MethodInvoker(Sub() staProgress.Panels(0).Text = "Ready..."))
    End Sub

    Private Sub addDirectoryRow(ByVal icon As Integer, ByVal location As String, ByVal bytes As Long)
        dtDir.AddDirectoryRow(icon, location, convertNum(bytes), bytes, Format(calculatePercentage(bytes), "0.00") & "%")
    End Sub

    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click

        directory = cboPath.Text
        ' Start the scanning
        BeginScan()
    End Sub

#End Region

#Region "Convert Functions..."

    Private Function convertNumMB(ByVal number As Long) As Double
        Return number / 1048576
    End Function
    Private Function convertNumGB(ByVal number As Long) As Double
        Return number / 1073741824
    End Function
    Private Function convertNumKB(ByVal number As Long) As Double
        Return number / 1024
    End Function
    Private Function convertNum(ByVal number As Long) As String
        'Returns a string to show how large the drive is...
        '1kb = 1 kilobyte (kB) contains 1024 Bytes
        '1mb = 1 megabyte(mB) contains 1024 Kilobytes
        Dim Num As Double
        Dim sizeText As String
        ' Sizes under 1024, including negative values, fall through to the bytes branch. Example:
        ' 1536 gives "1.50 KB", and 1610612736 gives "1.50 GB".
        If number >= 1024 And number < 1048576 Then
            Num = convertNumKB(number) ' Returns the number of kilobytes.
            sizeText = Format(Num, "#,##0.00") & " KB"
        ElseIf number >= 1048576 And number < 1073741824 Then
            Num = convertNumMB(number) ' Returns the number of megabytes.
            sizeText = Format(Num, "#,##0.00") & " MB"
        ElseIf number >= 1073741824 Then
            Num = convertNumGB(number) ' Returns the number of gigabytes.
            sizeText = Format(Num, "#,##0.00") & " GB"
        Else
            sizeText = Format(number, "#,##0.00") & " bytes"
        End If
        Return sizeText

    End Function

#End Region

#End Region

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Stop the un-registered reminder from coming up after the form closes...
        tmrAnnoy.Enabled = False

        'Abort the running thread.
        If searchThread.IsAlive Then
            ' Join waits for the aborted scan to finish before the form is hidden and the closing
            ' splash is shown.
            searchThread.Abort()
            ' Wait for the results
            searchThread.Join()
        End If

        Me.Visible = False

        Dim dlgSplash As New frmSplash
        dlgSplash.ShowDialog()
    End Sub

#Region "Expanding Treeview Code"

    Private Sub tvwFolders_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvwFolders.BeforeExpand
        ' A single child with empty text is the placeholder added when the node was created. It
        ' means the children have not been read yet, so the folders are enumerated only on the
        ' first expand.
        If e.Node.GetNodeCount(False) = 1 And e.Node.Nodes(0).Text.Length = 0 Then
            e.Node.Nodes(0).Remove()
            EnumerateChildren(e)
        End If
        If e.Node.Parent Is Nothing Then
            ' This is the root node, do nothing.
            e.Node.ImageIndex = e.Node.ImageIndex
            e.Node.SelectedImageIndex = e.Node.ImageIndex
        ElseIf e.Node.GetNodeCount(False) > 0 Then
            ' This is not the root, if there are children, it has
            ' already been expanded, so these images are simple open
            ' folders.
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub

    Private Sub EnumerateChildren(ByVal e As System.Windows.Forms.TreeViewCancelEventArgs)
        Dim curNode As System.Windows.Forms.TreeNode
        Dim curDir As System.IO.DirectoryInfo
        Dim newNode As System.Windows.Forms.TreeNode
        curNode = e.Node
        curDir = New System.IO.DirectoryInfo(NodePath(curNode))
        Try
            With curDir
                Dim childDir As System.IO.DirectoryInfo
                For Each childDir In .GetDirectories()
                    newNode = New TreeNode
                    newNode.Text = childDir.Name
                    newNode.ImageIndex = 0
                    newNode.SelectedImageIndex = 0
                    curNode.Nodes.Add(newNode)
                    ' Each folder gets its own placeholder so it shows an expander before its
                    ' subfolders are read.
                    newNode.Nodes.Add("")
                Next childDir
            End With
        Catch uaex As System.UnauthorizedAccessException

            MsgBox(curNode.FullPath & " is not accessible." & vbCrLf & vbCrLf & _
            "Access is denied.", MsgBoxStyle.Critical, "Access denied...")

        Catch dnf As System.IO.DirectoryNotFoundException

        Catch ex As System.IO.IOException
            If ex.Message.StartsWith("The device is not ready.") Then
                ' The placeholder is put back and the expand cancelled, so the node can be tried
                ' again once media is inserted.
                curNode.Nodes.Add("").Parent.Collapse()
                e.Cancel = True
                MsgBox("The drive you are attempting to view has no media currently inserted." & vbCrLf & vbCrLf & _
                "Please insert media and try again.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

        End Try

    End Sub

    ''' <summary>
    ''' The folder a node stands for: the texts from its drive down, joined as a path. FullPath puts
    ''' a separator after a drive text that ends in one ("/" and "usr" give "/\usr"), which only
    ''' Windows reads.
    ''' </summary>
    Private Function NodePath(ByVal node As TreeNode) As String
        If node.Parent Is Nothing Then
            Return node.Text
        End If
        Return Path.Combine(NodePath(node.Parent), node.Text)
    End Function

#End Region

#Region "Form Events"

#Region "Visible Changed and Double Click Events..."
    Private Sub frmMain_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged
        'Maximize the form only when it becomes visible...
        If Me.Visible Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub tvwFolders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvwFolders.DoubleClick
        'Grab the selected node and get the path that will give us a valid directory.

        directory = NodePath(tvwFolders.SelectedNode)

        'Resolve the root for the given directory passed through.
        Dim dirInfo As System.IO.DirectoryInfo
        dirInfo = New System.IO.DirectoryInfo(NodePath(tvwFolders.SelectedNode))

        ' The drive row for this folder's root is filled in before the scan starts.
        GetDrive(dirInfo.Root.ToString)

        ' Start the scanning
        BeginScan()
    End Sub


#End Region

#Region "Button Up/Down..."

    ''' <summary>
    ''' Fills the command bar with the buttons that cmdBar_ButtonClick handles.
    ''' </summary>
    Private Sub loadToolbarButtons()
        cmdBar.Buttons.Add("btn1", "Scan")
        cmdBar.Buttons.Add("btn2", "", EButtonStyle.eSeparator)
        cmdBar.Buttons.Add("btn3", "About")
        cmdBar.Buttons.Add("btn4", "Help")
        cmdBar.Buttons.Add("btn5", "Show steps")
        cmdBar.Buttons.Add("btn6", "Duplicate File Finder")
    End Sub

    Private Sub cmdBar_ButtonClick(ByVal sender As Object, ByVal e As AxeldaVik.__dalvinexCommandBar_ButtonClickEvent) Handles cmdBar.ButtonClick
        Select Case e.btn.Key
            Case "btn1"
                directory = cboPath.Text
                ' Start the scanning
                BeginScan()
            Case "btn3"
                Dim dlgAbout As New frmAbout
                dlgAbout.ShowDialog()
            Case "btn4"
                Dim dlgHelp As New frmHelp
                dlgHelp.ShowDialog()
            Case "btn5"
                ' Writes ShowSteps to the registry under the "Space Checker 5" application key,
                ' where it is read on the next start.
                SaveSetting("Space Checker 5", "Main", "ShowSteps", "Yes")
                MsgBox("Steps will be show next time Space Checker 5 is started.", MsgBoxStyle.Information, "Information...")
            Case "btn6"
                ' The file name is relative, so it is resolved from the current working directory
                ' or the search path.
                Process.Start("DuplicateFileFinder.exe")
        End Select
    End Sub

#End Region

#Region "Paint Events..."

    Private Sub pnlViewG_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlViewG.Paint

        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias


        Dim rect As New Rectangle(0, 0, pnlViewG.Width, pnlViewG.Height)
        Dim brush As New Drawing2D.LinearGradientBrush(rect, vars.clrBeginGradient, vars.clrEndGradient, Drawing2D.LinearGradientMode.Vertical)
        ' The gradient is filled first, and the border lines are drawn over it.
        e.Graphics.FillRectangle(brush, rect)

        'Draw the border lines in the appropriate colors
        Dim pen1 As Pen
        pen1 = New Pen(Color.White)
        Dim pen2 As Pen
        pen2 = New Pen(Color.FromKnownColor(KnownColor.ControlDark))
        ' A dark outer edge on all four sides, followed by a white inner line on the top and left,
        ' gives the header a raised look.
        e.Graphics.DrawLine(pen2, 0, 0, pnlViewG.Width, 0)
        e.Graphics.DrawLine(pen2, 0, 0, 0, pnlViewG.Height - 1)
        e.Graphics.DrawLine(pen2, 0, pnlViewG.Height - 1, pnlViewG.Width, pnlViewG.Height - 1)
        e.Graphics.DrawLine(pen2, pnlViewG.Width - 1, 0, pnlViewG.Width - 1, pnlViewG.Height - 1)
        e.Graphics.DrawLine(pen1, 1, 1, pnlViewG.Width - 2, 1)
        e.Graphics.DrawLine(pen1, 1, 1, 1, pnlViewG.Height - 2)
        Dim fnt As Font
        fnt = New Font("Tahoma", 16, FontStyle.Regular)
        e.Graphics.DrawString(strView, fnt, vars.fBrush, 5, 3)
        brush.Dispose()
        pen1.Dispose()
        pen2.Dispose()
        fnt.Dispose()

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Invalidate forces the whole panel to repaint. Without it, only the newly exposed area is
    ''' redrawn and the gradient and borders stay at their old size.
    ''' </summary>
    Private Sub pnlViewG_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlViewG.Resize

        'Invoke the pnlViewG_Paint event rather than waiting for the Invalidate function
        pnlViewG.Invalidate()

    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' When the right pane falls below MinExtra (515), the tree is shrunk back to MinSize (192)
        ' to make room.
        If pnlViewG.Width < Splitter1.MinExtra Then
            Splitter1.SplitPosition = Splitter1.MinSize
        End If
    End Sub

    Private strView As String = "Empty"

#Region "Context Menu Click Methods"
    Private Sub contextHandler_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim itm As MenuItem = CType(sender, MenuItem)
        Dim myControl As uctlViewBase
        ' Every view is hidden and undocked first, so only the view that matches the menu text
        ' ends up visible and filling pnlView.
        For Each myControl In pnlView.Controls
            myControl.Visible = False
            myControl.Dock = DockStyle.None
        Next
        For Each myControl In pnlView.Controls
            ' The menu text is matched against MenuName, which is the same text that frmMain_Load
            ' used to build the menu items.
            If myControl.MenuName = itm.Text Then
                'Folders using more than 5% get their own slice, the rest is put under one remaining files value
                If TypeOf myControl Is uctlPieChart Then
                    ' Drawing is switched off while the slices are rebuilt and switched back on
                    ' once all of them have been added.
                    CType(myControl, uctlPieChart).DataItems.DrawingEnabled = False
                    CType(myControl, uctlPieChart).DataItems.Clear()
                    Dim dr As Data.DataRow
                    ' An empty filter with "bytes DESC" returns every row, largest first, so the
                    ' slices are added in descending size.
                    Dim dt() As Data.DataRow = dtDir.Select("", "bytes DESC")
                    Dim otherBytes As Long
                    Dim percentUsed As Double
                    For Each dr In dt
                        ' Rows above 5% of sizeofFolder get their own slice unless their
                        ' DirLocation starts with "Total". Rows at or under 5% are pooled into
                        ' "Remaining files". Example: with sizeofFolder at 100 MB, a 6 MB folder
                        ' gets a slice and a 4 MB folder is pooled.
                        If CDbl(dr.Item("bytes")) / sizeofFolder > 0.05 Then
                            If Not CStr(dr.Item("DirLocation")).StartsWith("Total") Then
                                ' PercentUsed is stored as text such as "12.5%", so the part
                                ' before the % sign is parsed back into a number.
                                CType(myControl, uctlPieChart).DataItems.Add(CStr(dr.Item("DirLocation")), CDbl(CStr(dr.Item("PercentUsed")).Split("%"c)(0)), CLng(dr.Item("bytes")))
                            End If
                        Else
                            otherBytes += CLng(dr.Item("bytes"))
                            percentUsed += CDbl(CStr(dr.Item("PercentUsed")).Split("%"c)(0))
                        End If
                    Next
                    If otherBytes > 0 Then
                        CType(myControl, uctlPieChart).DataItems.Add("Remaining files", percentUsed, otherBytes)
                    End If
                    CType(myControl, uctlPieChart).DataItems.DrawingEnabled = True
                End If
                myControl.Visible = True
                myControl.Dock = DockStyle.Fill
                strView = "View - " & myControl.DisplayText
                pnlViewG.Invalidate()

            End If
        Next
    End Sub
#End Region

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        'Handle clicking the button...
        mnuView.Show(btnView, New Point(0, btnView.Height))
    End Sub

    Private Sub tmrAnnoy_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAnnoy.Tick
        ' The timer is paused while the modal reminder is open so ticks cannot stack up dialogs.
        ' Re-enabling it restarts the five-minute wait from when the dialog was closed.
        tmrAnnoy.Enabled = False
        Dim dlgAnnoy As New frmAnnoy
        dlgAnnoy.ShowDialog()
        tmrAnnoy.Enabled = True
    End Sub

End Class
