' Shares program-wide state: a registration flag set by matching a stored setting against a
' constant, gradient colors, a brush, Tahoma fonts and the application's revision number.
Option Strict On

Module vars

#Region " Constants "

    Public Const RegistrationCode = "577295DC-080C-495A-BEF1-684681A940AC"

#End Region

#Region " Registration "

    Public registered As Boolean = False
    ''' <summary>
    ''' Only an exact match sets registered; nothing here clears it again.
    ''' </summary>
    Public Sub CheckRegistration()
        If GetSetting("Space Checker 5", "Main", "RegistrationCode", "") = RegistrationCode Then
            registered = True
        End If
    End Sub

#End Region

#Region " Colors "
    Public clrBeginGradient As Color = Color.FromArgb(209, 227, 251)
    Public clrEndGradient As Color = Color.FromArgb(129, 169, 226)

    Public fBrush As Brush = New SolidBrush(Color.FromArgb(50, 74, 102))
#End Region

#Region " Fonts "

    Public fFont5 As New Font("Tahoma", 48, FontStyle.Bold)
    Public fFont18 As New Font("Tahoma", 18, FontStyle.Bold)
    Public fFont16 As New Font("Tahoma", 16, FontStyle.Regular)
    Public fFont10 As New Font("Tahoma", 10, FontStyle.Regular)
    Public fFont07 As New Font("Tahoma", 7, FontStyle.Regular)
    Public fFont28 As New Font("Tahoma", 28, FontStyle.Bold)

#End Region

    Public Version As Version = New Version(Application.ProductVersion)
    ''' <summary>
    ''' Keeps only the fourth version component as text; a product version with fewer parts gives
    ''' -1.
    ''' </summary>
    Public OurVersion As String = CStr(Version.Revision)

End Module
