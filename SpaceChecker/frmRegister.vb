' Collects a registration code typed or pasted into five boxes, joins the boxes with hyphens and
' compares the result with one fixed code. On a match it saves the code with SaveSetting, sets the
' shared registered flag and closes the form. Each box moves focus to the next once it holds its
' expected length (8, 4, 4, 4, then 12 characters), and the last box hands focus to the register
' button. Closing while registered is still False asks for confirmation, and the user can cancel
' the close. The top panel is painted by hand with a gradient, a border and the title texts.
Partial Public Class frmRegister

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Repaints the header on every Paint event: it fills the panel with a vertical gradient from
    ''' clrBeginGradient to clrEndGradient, then draws the borders and text on top.
    ''' </summary>
    Private Sub pnlTop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlTop.Paint

        Dim grfx As Graphics
        Dim BoxRect As RectangleF
        Dim BoxBrush As Drawing2D.LinearGradientBrush
        Dim whitePen As Pen
        Dim lastsize As SizeF
        Dim lastsize2 As SizeF
        Dim footPoint As Point

        grfx = pnlTop.CreateGraphics

        ' sets smooth rendering of font
        grfx.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        BoxRect = New RectangleF(pnlTop.Top, pnlTop.Top, pnlTop.Width, pnlTop.Height)
        BoxBrush = New Drawing2D.LinearGradientBrush(BoxRect, clrBeginGradient, clrEndGradient, _
            Drawing2D.LinearGradientMode.Vertical)
        ' fill panel with gradient box
        grfx.FillRectangle(BoxBrush, BoxRect)
        ' Both measured sizes drive placement below: the title's width puts the small "5" just
        ' past its right end, and the two heights set its vertical position.
        lastsize = grfx.MeasureString("Space Checker", fFont18)
        lastsize2 = grfx.MeasureString("5", fFont5)

        whitePen = New Pen(Color.White)
        Dim darkPen As New Pen(Color.FromKnownColor(KnownColor.ControlDark))

        '''''''''''''''''''''
        '   Draw the Border
        '''''''''''''''''''''
        grfx.DrawRectangle(whitePen, BoxRect.Top + 1, BoxRect.Top + 1, BoxRect.Width, BoxRect.Height)
        grfx.DrawRectangle(darkPen, BoxRect.Top, BoxRect.Top, _
           BoxRect.Width - 1, BoxRect.Height - 1)

        '''''''''''''''''''''
        '   Draw the 5
        '''''''''''''''''''''

        footPoint = New Point(lastsize.Width / 2, lastsize.Height)
        ' Only Y is used afterwards, and it becomes the title height minus half the height of "5";
        ' a 30-high title and a 10-high digit give Y = 25.
        footPoint.Offset(-lastsize2.Width / 2, -lastsize2.Height / 2)

        grfx.DrawString("5", _
            fFont5, Brushes.White, _
            lastsize.Width - 5, footPoint.Y)

        ''''''''''''''''''''''
        '   Draw the Space Checker
        ''''''''''''''''''''''
        lastsize = grfx.MeasureString("Register", fFont28)
        ' lastsize now holds the size of "Register", so the right-hand text drawn below ends 7
        ' pixels short of the panel's width.
        grfx.DrawString("Space Checker", _
            fFont18, fBrush, _
            5, 10)
        ''''''''''''''''''''''
        '   Draw the Register
        ''''''''''''''''''''''
        grfx.DrawString("Register", _
            fFont28, System.Drawing.Brushes.SteelBlue, _
            BoxRect.Width - lastsize.Width - 7, 7)

        ' Every pen, brush and graphics object created in this handler is released here, because a
        ' new set is made on each repaint.
        BoxBrush.Dispose()
        whitePen.Dispose()
        darkPen.Dispose()
        grfx.Dispose()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Typed letters are forced to capitals, so the exact comparison in btnRegister_Click does
        ' not fail on case.
        Me.tbxCode1.CharacterCasing = CharacterCasing.Upper
        Me.tbxCode2.CharacterCasing = CharacterCasing.Upper
        Me.tbxCode3.CharacterCasing = CharacterCasing.Upper
        Me.tbxCode4.CharacterCasing = CharacterCasing.Upper
        Me.tbxCode5.CharacterCasing = CharacterCasing.Upper

    End Sub

    Private Sub tbxCode1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCode1.TextChanged

        ' When a box reaches its segment length, focus moves to the next box, so the code can be
        ' typed straight through without tabbing.
        If Me.tbxCode1.Text.Length = 8 Then
            Me.tbxCode2.Focus()
        End If

    End Sub

    Private Sub tbxCode2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCode2.TextChanged

        If Me.tbxCode2.Text.Length = 4 Then
            Me.tbxCode3.Focus()
        End If

    End Sub

    Private Sub tbxCode3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCode3.TextChanged

        If Me.tbxCode3.Text.Length = 4 Then
            Me.tbxCode4.Focus()
        End If

    End Sub

    Private Sub tbxCode4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCode4.TextChanged

        If Me.tbxCode4.Text.Length = 4 Then
            Me.tbxCode5.Focus()
        End If

    End Sub

    Private Sub tbxCode5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCode5.TextChanged

        If Me.tbxCode5.Text.Length = 12 Then
            Me.btnRegister.Focus()
        End If

    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click

        ' Rebuilds the hyphenated form; segments of 8, 4, 4, 4 and 12 characters give the
        ' 36-character string used in the comparison below.
        Dim regcode As String = Me.tbxCode1.Text + "-" + _
                                               Me.tbxCode2.Text + "-" + _
                                               Me.tbxCode3.Text + "-" + _
                                               Me.tbxCode4.Text + "-" + _
                                               Me.tbxCode5.Text

        If regcode = "577295DC-080C-495A-BEF1-684681A940AC" Then

            MsgBox("Thank you for registering, don't forget to check our website for updates.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Thank you...")
            ' Persists the code under the Main section with SaveSetting, so it outlasts this
            ' session.
            SaveSetting("Space Checker 5", "Main", "RegistrationCode", "577295DC-080C-495A-BEF1-684681A940AC")
            ' The flag is set before Close, so the Closing handler does not ask for confirmation.
            registered = True
            Me.Close()

        Else

            MsgBox("The code you entered is incorrect, check the code and try again.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Incorrect code...")

        End If

    End Sub

    Private Sub frmRegister_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Any close while unregistered asks first, whether it comes from btnClose or the window's
        ' own close box; answering No cancels the close and keeps the form open.
        If registered = False Then

            Dim res As MsgBoxResult = MsgBox("Are you sure you don't want to register for free?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Register...")
            If res = MsgBoxResult.No Then
                e.Cancel = True
            End If

        End If

    End Sub

    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click

        Dim regcode As String
        Dim regsplit() As String
        Dim iData As System.Windows.Forms.IDataObject

        iData = System.Windows.Forms.Clipboard.GetDataObject
        regcode = CStr(iData.GetData(System.Windows.Forms.DataFormats.Text))

        If regcode <> vbNullString Then

            ' The clipboard text is compared in capitals, so a lowercase copy of the code is also
            ' accepted.
            If regcode.ToUpper = "577295DC-080C-495A-BEF1-684681A940AC" Then

                ' For the matched code, splitting on hyphens yields exactly five parts, one per
                ' box; filling the boxes also fires their TextChanged focus moves.
                regsplit = regcode.Split("-"c)
                Me.tbxCode1.Text = regsplit(0)
                Me.tbxCode2.Text = regsplit(1)
                Me.tbxCode3.Text = regsplit(2)
                Me.tbxCode4.Text = regsplit(3)
                Me.tbxCode5.Text = regsplit(4)

            End If

        End If

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

        ' Clicking this label opens a web page through Opener.
        Opener.Open("http://www.vendor.example/softwareregistrations.asp")

    End Sub

End Class
