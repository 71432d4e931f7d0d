Partial Class frmMain
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents staProgress As System.Windows.Forms.StatusBar
    Friend WithEvents tvwFolders As System.Windows.Forms.TreeView
    Friend WithEvents imgList As AxdraleLin.AxvbalImageList
    Friend WithEvents cmdBar As AxeldaVik.AxvbalCommandBar
    Friend WithEvents imgListTreeview As System.Windows.Forms.ImageList
    Friend WithEvents pnlData As System.Windows.Forms.Panel
    Friend WithEvents pnlView As System.Windows.Forms.Panel
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents cboPath As System.Windows.Forms.ComboBox
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents pnlViewG As System.Windows.Forms.Panel
    Friend WithEvents mnuView As System.Windows.Forms.ContextMenu
    Friend WithEvents tmrAnnoy As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SpaceChecker.frmMain))
        Me.staProgress = New System.Windows.Forms.StatusBar
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.pnlData = New System.Windows.Forms.Panel
        Me.btnView = New System.Windows.Forms.Button
        Me.pnlViewG = New System.Windows.Forms.Panel
        Me.pnlView = New System.Windows.Forms.Panel
        Me.btnScan = New System.Windows.Forms.Button
        Me.cboPath = New System.Windows.Forms.ComboBox
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.tvwFolders = New System.Windows.Forms.TreeView
        Me.imgListTreeview = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdBar = New AxeldaVik.AxvbalCommandBar
        Me.imgList = New AxdraleLin.AxvbalImageList
        Me.mnuView = New System.Windows.Forms.ContextMenu
        Me.tmrAnnoy = New System.Windows.Forms.Timer(Me.components)
        Me.pnlMain.SuspendLayout()
        Me.pnlData.SuspendLayout()
        CType(Me.cmdBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'staProgress
        '
        Me.staProgress.Location = New System.Drawing.Point(0, 431)
        Me.staProgress.Name = "staProgress"
        Me.staProgress.ShowPanels = True
        Me.staProgress.Size = New System.Drawing.Size(720, 22)
        Me.staProgress.TabIndex = 1
        Me.staProgress.Text = "Ready..."
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.Controls.Add(Me.pnlData)
        Me.pnlMain.Controls.Add(Me.Splitter1)
        Me.pnlMain.Controls.Add(Me.tvwFolders)
        Me.pnlMain.Location = New System.Drawing.Point(0, 40)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(720, 392)
        Me.pnlMain.TabIndex = 4
        '
        'pnlData
        '
        Me.pnlData.Controls.Add(Me.btnView)
        Me.pnlData.Controls.Add(Me.pnlViewG)
        Me.pnlData.Controls.Add(Me.pnlView)
        Me.pnlData.Controls.Add(Me.btnScan)
        Me.pnlData.Controls.Add(Me.cboPath)
        Me.pnlData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlData.Location = New System.Drawing.Point(195, 0)
        Me.pnlData.Name = "pnlData"
        Me.pnlData.Size = New System.Drawing.Size(525, 392)
        Me.pnlData.TabIndex = 2
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btnView.Location = New System.Drawing.Point(464, 4)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(40, 23)
        Me.btnView.TabIndex = 11
        Me.btnView.Text = "View"
        '
        'pnlViewG
        '
        Me.pnlViewG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlViewG.Location = New System.Drawing.Point(4, 37)
        Me.pnlViewG.Name = "pnlViewG"
        Me.pnlViewG.Size = New System.Drawing.Size(515, 32)
        Me.pnlViewG.TabIndex = 10
        '
        'pnlView
        '
        Me.pnlView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlView.Location = New System.Drawing.Point(4, 76)
        Me.pnlView.Name = "pnlView"
        Me.pnlView.Size = New System.Drawing.Size(515, 312)
        Me.pnlView.TabIndex = 9
        '
        'btnScan
        '
        Me.btnScan.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btnScan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btnScan.Location = New System.Drawing.Point(380, 4)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.TabIndex = 8
        Me.btnScan.Text = "Scan"
        '
        'cboPath
        '
        Me.cboPath.Location = New System.Drawing.Point(4, 4)
        Me.cboPath.Name = "cboPath"
        Me.cboPath.Size = New System.Drawing.Size(368, 21)
        Me.cboPath.TabIndex = 7
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(192, 0)
        Me.Splitter1.MinExtra = 515
        Me.Splitter1.MinSize = 192
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 392)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'tvwFolders
        '
        Me.tvwFolders.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvwFolders.ImageList = Me.imgListTreeview
        Me.tvwFolders.Location = New System.Drawing.Point(0, 0)
        Me.tvwFolders.Name = "tvwFolders"
        Me.tvwFolders.Size = New System.Drawing.Size(192, 392)
        Me.tvwFolders.TabIndex = 0
        '
        'imgListTreeview
        '
        Me.imgListTreeview.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgListTreeview.ImageStream = CType(resources.GetObject("imgListTreeview.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListTreeview.TransparentColor = System.Drawing.Color.Transparent
        '
        'cmdBar
        '
        Me.cmdBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.cmdBar.Enabled = True
        Me.cmdBar.Location = New System.Drawing.Point(0, 0)
        Me.cmdBar.Name = "cmdBar"
        Me.cmdBar.OcxState = CType(resources.GetObject("cmdBar.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cmdBar.Size = New System.Drawing.Size(720, 40)
        Me.cmdBar.TabIndex = 5
        '
        'imgList
        '
        Me.imgList.Enabled = True
        Me.imgList.Location = New System.Drawing.Point(680, 0)
        Me.imgList.Name = "imgList"
        Me.imgList.OcxState = CType(resources.GetObject("imgList.OcxState"), System.Windows.Forms.AxHost.State)
        Me.imgList.Size = New System.Drawing.Size(36, 36)
        Me.imgList.TabIndex = 6
        '
        'tmrAnnoy
        '
        Me.tmrAnnoy.Interval = 300000
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(720, 453)
        Me.Controls.Add(Me.imgList)
        Me.Controls.Add(Me.cmdBar)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.staProgress)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Space Checker 5 from Melvozo..."
        Me.pnlMain.ResumeLayout(False)
        Me.pnlData.ResumeLayout(False)
        CType(Me.cmdBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
