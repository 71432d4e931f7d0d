Partial Class frmSteps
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents pnlAbout As System.Windows.Forms.Panel
    Friend WithEvents cbxShow As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSteps))
        Me.pnlAbout = New System.Windows.Forms.Panel
        Me.cbxShow = New System.Windows.Forms.CheckBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'pnlAbout
        '
        Me.pnlAbout.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlAbout.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAbout.Location = New System.Drawing.Point(0, 0)
        Me.pnlAbout.Name = "pnlAbout"
        Me.pnlAbout.Size = New System.Drawing.Size(354, 64)
        Me.pnlAbout.TabIndex = 1
        '
        'cbxShow
        '
        Me.cbxShow.BackColor = System.Drawing.Color.White
        Me.cbxShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxShow.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(74, Byte), CType(102, Byte))
        Me.cbxShow.Location = New System.Drawing.Point(144, 280)
        Me.cbxShow.Name = "cbxShow"
        Me.cbxShow.Size = New System.Drawing.Size(128, 16)
        Me.cbxShow.TabIndex = 2
        Me.cbxShow.Text = "Don't show this again"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(188, Byte), CType(195, Byte), CType(214, Byte))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(50, Byte), CType(74, Byte), CType(102, Byte))
        Me.btnClose.Location = New System.Drawing.Point(280, 272)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 64)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(352, 208)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'frmSteps
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(354, 303)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cbxShow)
        Me.Controls.Add(Me.pnlAbout)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSteps"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Steps to use Space Checker 5..."
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
