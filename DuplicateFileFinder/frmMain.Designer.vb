Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboFileType As System.Windows.Forms.ComboBox
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lstDuplicates As System.Windows.Forms.ListBox
    Friend WithEvents staProgress As System.Windows.Forms.StatusBar
    Friend WithEvents BrowseLocation As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lstResults As System.Windows.Forms.ListBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.cboFileType = New System.Windows.Forms.ComboBox()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lstDuplicates = New System.Windows.Forms.ListBox()
        Me.lstResults = New System.Windows.Forms.ListBox()
        Me.BrowseLocation = New System.Windows.Forms.FolderBrowserDialog()
        Me.staProgress = New System.Windows.Forms.StatusBar()
        Me.pnlLeft.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.lblHelp)
        Me.pnlLeft.Controls.Add(Me.Label1)
        Me.pnlLeft.Controls.Add(Me.btnClose)
        Me.pnlLeft.Controls.Add(Me.btnSearch)
        Me.pnlLeft.Controls.Add(Me.cboFileType)
        Me.pnlLeft.Controls.Add(Me.cboLocation)
        Me.pnlLeft.Location = New System.Drawing.Point(0, 64)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(224, 512)
        Me.pnlLeft.TabIndex = 0
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(16, 232)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(192, 152)
        Me.lblHelp.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(8, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 176)
        Me.Label1.TabIndex = 12
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btnClose.Location = New System.Drawing.Point(48, 128)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(88, 23)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Space Checker"
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btnSearch.Location = New System.Drawing.Point(144, 128)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 9
        Me.btnSearch.Text = "Search"
        '
        'cboFileType
        '
        Me.cboFileType.Items.AddRange(New Object() {"*.txt - Text Files", "*.csv - Comma Separated Files", "*.doc - Word Files", "*.ppt - PowerPoint Files", "*.htm - Internet Files", "*.html - Internet Files", "*.xls - Excel Files", "*.pdf - PDF Files", "*.* - All Files"})
        Me.cboFileType.Location = New System.Drawing.Point(8, 88)
        Me.cboFileType.Name = "cboFileType"
        Me.cboFileType.Size = New System.Drawing.Size(208, 21)
        Me.cboFileType.TabIndex = 1
        '
        'cboLocation
        '
        Me.cboLocation.Items.AddRange(New Object() {"(Browse...)"})
        Me.cboLocation.Location = New System.Drawing.Point(8, 32)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(208, 21)
        Me.cboLocation.TabIndex = 0
        '
        'pnlTop
        '
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(856, 64)
        Me.pnlTop.TabIndex = 1
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlMain.Controls.Add(Me.lblInfo)
        Me.pnlMain.Controls.Add(Me.lstDuplicates)
        Me.pnlMain.Controls.Add(Me.lstResults)
        Me.pnlMain.Location = New System.Drawing.Point(232, 72)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(616, 504)
        Me.pnlMain.TabIndex = 2
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(8, 8)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(456, 23)
        Me.lblInfo.TabIndex = 2
        '
        'lstDuplicates
        '
        Me.lstDuplicates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDuplicates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDuplicates.Location = New System.Drawing.Point(0, 344)
        Me.lstDuplicates.Name = "lstDuplicates"
        Me.lstDuplicates.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstDuplicates.Size = New System.Drawing.Size(616, 160)
        Me.lstDuplicates.TabIndex = 1
        '
        'lstResults
        '
        Me.lstResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstResults.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResults.Location = New System.Drawing.Point(0, 32)
        Me.lstResults.Name = "lstResults"
        Me.lstResults.Size = New System.Drawing.Size(616, 303)
        Me.lstResults.TabIndex = 0
        '
        'BrowseLocation
        '
        Me.BrowseLocation.ShowNewFolderButton = False
        '
        'staProgress
        '
        Me.staProgress.Location = New System.Drawing.Point(0, 583)
        Me.staProgress.Name = "staProgress"
        Me.staProgress.Size = New System.Drawing.Size(856, 22)
        Me.staProgress.TabIndex = 3
        Me.staProgress.Text = "Ready..."
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(856, 605)
        Me.Controls.Add(Me.staProgress)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlLeft)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Duplicate File Finder 5..."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
