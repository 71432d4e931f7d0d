Imports Microsoft.Win32

Module vars

#Region " Declarations "

    ''' <summary>
    ''' CheckRegistration compares the stored setting with this exact string, and only an equal
    ''' value sets registered.
    ''' </summary>
    Public Const RegistrationCode As String = "00000000-0000-0000-0000-000000000000"
    Public registered As Boolean = False

    ''' <summary>
    ''' These are the top and bottom colours of every vertical gradient fill. The Duplicate File
    ''' Finder labels take the top colour so they blend into the panel behind them.
    ''' </summary>
    Public clrBeginGradient As Color = Color.FromArgb(209, 227, 251)
    Public clrEndGradient As Color = Color.FromArgb(129, 169, 226)

    ''' <summary>
    ''' This brush is shared by both forms for panel text, and its users do not dispose it.
    ''' </summary>
    Public fBrush As Brush = New SolidBrush(Color.FromArgb(50, 74, 102))


    'Fonts
    Public fFont5 As New Font("Tahoma", 48, FontStyle.Bold)
    Public fFont18 As New Font("Tahoma", 18, FontStyle.Bold)
    Public fFont16 As New Font("Tahoma", 16, FontStyle.Regular)
    Public fFont10 As New Font("Tahoma", 10, FontStyle.Regular)
    Public fFont12 As New Font("Tahoma", 12, FontStyle.Regular)
    Public fFont07 As New Font("Tahoma", 7, FontStyle.Regular)
    Public fFont28 As New Font("Tahoma", 28, FontStyle.Bold)


    Public Version As Version = New Version(Application.ProductVersion)
    ''' <summary>
    ''' This is the fourth part of the product version, shown after "Build" in the header. A version
    ''' with only three parts, such as 1.2.3, gives -1.
    ''' </summary>
    Public OurVersion As String = CStr(Version.Revision)

    ''' <summary>
    ''' This is set when a folder is picked through "(Browse...)" in Duplicate File Finder.
    ''' </summary>
    Public SearchDir As String = ""

#End Region

#Region " Registration Code "
    Public Sub CheckRegistration()
        ' A missing setting returns the empty default and leaves registered as it was; this sub
        ' only ever sets it to True.
        Dim s As String = GetSetting("Space Checker 5", "Main", "RegistrationCode", "")
        If s = RegistrationCode Then
            registered = True
        End If
    End Sub

#End Region

End Module
