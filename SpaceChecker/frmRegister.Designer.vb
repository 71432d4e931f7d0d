Partial Class frmRegister
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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

    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents gbxCode As System.Windows.Forms.GroupBox
    Friend WithEvents tbxCode5 As System.Windows.Forms.TextBox
    Friend WithEvents tbxCode4 As System.Windows.Forms.TextBox
    Friend WithEvents ttHint As System.Windows.Forms.ToolTip
    Friend WithEvents tbxCode1 As System.Windows.Forms.TextBox
    Friend WithEvents tbxCode2 As System.Windows.Forms.TextBox
    Friend WithEvents tbxCode3 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnPaste As System.Windows.Forms.Button
    Friend WithEvents imgList As System.Windows.Forms.ImageList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRegister))
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.gbxCode = New System.Windows.Forms.GroupBox
        Me.btnPaste = New System.Windows.Forms.Button
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbxCode5 = New System.Windows.Forms.TextBox
        Me.tbxCode4 = New System.Windows.Forms.TextBox
        Me.tbxCode3 = New System.Windows.Forms.TextBox
        Me.tbxCode2 = New System.Windows.Forms.TextBox
        Me.tbxCode1 = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.ttHint = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbxCode.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(434, 64)
        Me.pnlTop.TabIndex = 1
        '
        'gbxCode
        '
        Me.gbxCode.Controls.Add(Me.btnPaste)
        Me.gbxCode.Controls.Add(Me.Label4)
        Me.gbxCode.Controls.Add(Me.Label3)
        Me.gbxCode.Controls.Add(Me.Label2)
        Me.gbxCode.Controls.Add(Me.Label1)
        Me.gbxCode.Controls.Add(Me.tbxCode5)
        Me.gbxCode.Controls.Add(Me.tbxCode4)
        Me.gbxCode.Controls.Add(Me.tbxCode3)
        Me.gbxCode.Controls.Add(Me.tbxCode2)
        Me.gbxCode.Controls.Add(Me.tbxCode1)
        Me.gbxCode.Location = New System.Drawing.Point(8, 72)
        Me.gbxCode.Name = "gbxCode"
        Me.gbxCode.Size = New System.Drawing.Size(416, 59)
        Me.gbxCode.TabIndex = 2
        Me.gbxCode.TabStop = False
        Me.gbxCode.Text = "Registration code:"
        '
        'btnPaste
        '
        Me.btnPaste.BackColor = System.Drawing.Color.FromArgb(CType(188, Byte), CType(195, Byte), CType(214, Byte))
        Me.btnPaste.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPaste.ImageIndex = 0
        Me.btnPaste.ImageList = Me.imgList
        Me.btnPaste.Location = New System.Drawing.Point(8, 24)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(32, 23)
        Me.btnPaste.TabIndex = 9
        Me.ttHint.SetToolTip(Me.btnPaste, "Paste registration code from clipboard")
        '
        'imgList
        '
        Me.imgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(0, Byte), CType(128, Byte))
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(264, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(8, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "-"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(216, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(8, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "-"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(164, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(8, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "-"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(116, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(8, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "-"
        '
        'tbxCode5
        '
        Me.tbxCode5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxCode5.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(74, Byte), CType(102, Byte))
        Me.tbxCode5.Location = New System.Drawing.Point(276, 24)
        Me.tbxCode5.MaxLength = 12
        Me.tbxCode5.Name = "tbxCode5"
        Me.tbxCode5.Size = New System.Drawing.Size(104, 21)
        Me.tbxCode5.TabIndex = 4
        Me.tbxCode5.Text = ""
        '
        'tbxCode4
        '
        Me.tbxCode4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxCode4.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(74, Byte), CType(102, Byte))
        Me.tbxCode4.Location = New System.Drawing.Point(228, 24)
        Me.tbxCode4.MaxLength = 4
        Me.tbxCode4.Name = "tbxCode4"
        Me.tbxCode4.Size = New System.Drawing.Size(32, 21)
        Me.tbxCode4.TabIndex = 3
        Me.tbxCode4.Text = ""
        '
        'tbxCode3
        '
        Me.tbxCode3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxCode3.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(74, Byte), CType(102, Byte))
        Me.tbxCode3.Location = New System.Drawing.Point(176, 24)
        Me.tbxCode3.MaxLength = 4
        Me.tbxCode3.Name = "tbxCode3"
        Me.tbxCode3.Size = New System.Drawing.Size(36, 21)
        Me.tbxCode3.TabIndex = 2
        Me.tbxCode3.Text = ""
        '
        'tbxCode2
        '
        Me.tbxCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxCode2.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(74, Byte), CType(102, Byte))
        Me.tbxCode2.Location = New System.Drawing.Point(128, 24)
        Me.tbxCode2.MaxLength = 4
        Me.tbxCode2.Name = "tbxCode2"
        Me.tbxCode2.Size = New System.Drawing.Size(32, 21)
        Me.tbxCode2.TabIndex = 1
        Me.tbxCode2.Text = ""
        '
        'tbxCode1
        '
        Me.tbxCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbxCode1.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(74, Byte), CType(102, Byte))
        Me.tbxCode1.Location = New System.Drawing.Point(48, 24)
        Me.tbxCode1.MaxLength = 8
        Me.tbxCode1.Name = "tbxCode1"
        Me.tbxCode1.Size = New System.Drawing.Size(64, 21)
        Me.tbxCode1.TabIndex = 0
        Me.tbxCode1.Text = ""
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(188, Byte), CType(195, Byte), CType(214, Byte))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(74, Byte), CType(102, Byte))
        Me.btnClose.Location = New System.Drawing.Point(288, 144)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'btnRegister
        '
        Me.btnRegister.BackColor = System.Drawing.Color.FromArgb(CType(188, Byte), CType(195, Byte), CType(214, Byte))
        Me.btnRegister.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegister.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(74, Byte), CType(102, Byte))
        Me.btnRegister.Location = New System.Drawing.Point(360, 144)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(64, 23)
        Me.btnRegister.TabIndex = 5
        Me.btnRegister.Text = "Register"
        '
        'Label5
        '
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(74, Byte), CType(102, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(272, 32)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Click here! To register Space Checker 5 for free at http://www.vendor.example"
        '
        'frmRegister
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(434, 175)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gbxCode)
        Me.Controls.Add(Me.pnlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegister"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Register Space Checker 5..."
        Me.gbxCode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
