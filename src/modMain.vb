''' <summary>
''' Holds the program's global state and its startup order: main loads the icons, then the settings,
''' then the data, then opens the window. GetAllSettings must come before LoadData because LoadData
''' reads gsSelectedFiles and gbLicensed. ApplyFormSettings then turns the same globals into the
''' window's colours, opacity, timer interval, position and font.
''' </summary>
Module modMain

    Public AppIcon32, AppIcon16 As Icon

    Public gDataArray As ArrayList 'array of data to be processed.
    Public giCurrentElement As Long 'current element in the data array to be processed.

    Public giSeconds As Integer
    Public gsOrder, gsPos, gsTransparent, gsAutoStart As String
    Public gsSelectedFiles As String
    Public gsFontBold, gsFontItalic, gsFontFamily, gsFontStrikeout, gsFontUnderline As String
    Public giFontSize, giBackgroundColor As Integer

    <STAThread()> _
    Public Sub main()

        ' If an icon file is missing or will not load, its field stays Nothing, and that is what
        ' the tray icon receives.
        GetIcons()

        GetAllSettings()
        LoadData()

        Dim formWindow As New frmWindow

        ' GetSetting returns a string, which is converted implicitly to the integer size. The
        ' default is used when nothing is stored.
        formWindow.Width = GetSetting(REGAPP, REGSECTION, "width", giDefaultFormWidth)
        formWindow.Height = GetSetting(REGAPP, REGSECTION, "height", giDefaultFormHeight)

        formWindow.NotifyIcon1.Text = gsAppName
        formWindow.NotifyIcon1.Icon = AppIcon16

        ' ShowDialog blocks, so main does not return until the window is closed.
        formWindow.ShowDialog()

    End Sub

    Private Sub GetIcons()
        ' Icon files are looked up in the startup folder as REGAPP followed by the size, such as
        ' "ScrabbleCoach32.ico". Load errors are swallowed.
        Dim x As String = System.Windows.Forms.Application.StartupPath & "\" & REGAPP & "32.ico"

        If System.IO.File.Exists(x) Then
            Try
                AppIcon32 = New Icon(x)
            Catch ex As Exception
            End Try
        End If

        x = System.Windows.Forms.Application.StartupPath & "\" & REGAPP & "16.ico"
        If System.IO.File.Exists(x) Then
            Try
                AppIcon16 = New Icon(x)
            Catch ex As Exception
            End Try
        End If
    End Sub


    Public REGAPP As String = "ScrabbleCoach"
    Public REGSECTION As String = "Settings"

    Public gsAppName As String = "Scrabble Coach"
    Public gsLicenseCode As String = "SALTINE57"
    Public giSoftwareCost As Integer = 10

    Public gsRestrictToFile As String = "2-Letter Words" 'if not licensed, restrict runs to this filename.

    Public gsVersion As String = "1.0.1" 'version string appearing in About form (frmAbout)

    Public giDefaultSeconds As Integer = 5
    Public gsDefaultOrder As String = "Linear" 
    Public gsDefaultPos As String = "Lower-right"
    Public gsDefaultTransparent As String = "N"
    Public gsDefaultAutoStart As String = "Y"
    Public giDefaultFontColor As Integer = &HFF000000
    Public gsDefaultFontBold As String = "Y"
    Public gsDefaultFontItalic As String = "N"
    Public gsDefaultFontFamily As String = "Arial"
    Public giDefaultFontSize As Integer = 24
    Public giDefaultFormWidth As Integer = 228
    Public giDefaultFormHeight As Integer = 65
    Public giDefaultBackgroundColor As Integer = 0

    Public gbLicensed As Boolean = False 'program is licensed (registered).

    Public gsAppIconFile As String = "" 'no longer used

    Public giFontColor As Integer = &H0

    Public Sub GetAllSettings()


        ' A missing setting returns an empty string, which never matches the code, so the program
        ' starts unlicensed.
        gbLicensed = (GetSetting(REGAPP, REGSECTION, "license", "") = gsLicenseCode)

        ' Val returns 0 for text that is not numeric. The timer refuses an interval below 1, so a
        ' value below 1 second falls back to the default.
        giSeconds = Val(GetSetting(REGAPP, REGSECTION, "seconds", giDefaultSeconds))
        If giSeconds < 1 Then giSeconds = giDefaultSeconds
        gsOrder = GetSetting(REGAPP, REGSECTION, "order", gsDefaultOrder)
        gsPos = GetSetting(REGAPP, REGSECTION, "screenposition", gsDefaultPos)
        gsTransparent = GetSetting(REGAPP, REGSECTION, "transparent", gsDefaultTransparent)
        gsAutoStart = GetSetting(REGAPP, REGSECTION, "autostart", gsDefaultAutoStart)
        gsSelectedFiles = GetSetting(REGAPP, REGSECTION, "selectedfiles", gsRestrictToFile)
        ' The stored selection is ignored here, so an unlicensed run always loads the restricted
        ' file.
        If gbLicensed = False Then gsSelectedFiles = gsRestrictToFile 'must use only strictly supplied file(s)

        ' The colour is stored as a signed ARGB integer. The default &HFF000000 is opaque black,
        ' while the background default of 0 has alpha 0 and is therefore transparent.
        giFontColor = Val(GetSetting(REGAPP, REGSECTION, "fontcolor", giDefaultFontColor))
        gsFontBold = GetSetting(REGAPP, REGSECTION, "fontbold", gsDefaultFontBold)
        gsFontItalic = GetSetting(REGAPP, REGSECTION, "fontitalic", gsDefaultFontItalic)
        gsFontFamily = GetSetting(REGAPP, REGSECTION, "fontfamily", gsDefaultFontFamily)
        gsFontStrikeout = GetSetting(REGAPP, REGSECTION, "fontstrikeout", "N")
        gsFontUnderline = GetSetting(REGAPP, REGSECTION, "fontunderline", "N")
        giFontSize = Val(GetSetting(REGAPP, REGSECTION, "fontsize", giDefaultFontSize))
        giBackgroundColor = Val(GetSetting(REGAPP, REGSECTION, "backgroundcolor", giDefaultBackgroundColor))

    End Sub


    Public Sub ApplyFormSettings(ByVal f As frmWindow)

        ' Color.FromArgb takes the alpha value from the top byte of the integer.
        f.lblText.BackColor = Color.FromArgb(giBackgroundColor)

        If gsTransparent = "Y" Then
            f.Opacity = 0.65
        Else
            f.Opacity = 1
        End If

        ' The interval is in milliseconds, so the default 5 seconds gives 5000.
        f.timerDelay.Interval = giSeconds * 1000
        f.timerDelay.Enabled = True

        ' A value that matches no case leaves the window where it already is.
        Select Case gsPos
            Case "Manual"
                ' The saved position is used when one exists. Otherwise the window is centred in
                ' the working area: a height of 1040 and a form height of 65 give 520 - 32.5 =
                ' 487.5, which becomes a whole pixel value.
                f.Top = GetSetting(REGAPP, REGSECTION, "top", System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 2 - f.Height / 2)
                f.Left = GetSetting(REGAPP, REGSECTION, "left", System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width / 2 - f.Width / 2)

            Case "Upper-left"
                f.Top = 0
                f.Left = 0
            Case "Upper-right"
                f.Top = 0
                ' The working area leaves out the taskbar, so the right edge of the window lines
                ' up with the usable screen edge.
                f.Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - f.Width
            Case "Lower-left"
                f.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - f.Height
                f.Left = 0
            Case "Lower-right"
                f.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - f.Height
                f.Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - f.Width

        End Select

        f.lblText.ForeColor = Color.FromArgb(giFontColor)

        Dim ff As FontFamily
        ff = New FontFamily(gsFontFamily)

        ' Each flag is added at most once, so adding acts like Or.
        Dim fs As FontStyle = FontStyle.Regular
        If gsFontBold = "Y" Then fs = fs + FontStyle.Bold
        If gsFontItalic = "Y" Then fs = fs + FontStyle.Italic
        If gsFontStrikeout = "Y" Then fs = fs + FontStyle.Strikeout
        If gsFontUnderline = "Y" Then fs = fs + FontStyle.Underline

        Dim fx As Font
        ' The size is taken in points, so the window's pixel size depends on the display's DPI.
        fx = New Font(ff, giFontSize, fs, GraphicsUnit.Point)

        f.lblText.Font = fx

    End Sub

    ''' <summary>
    ''' Returns the text after the last path separator of this machine (a backslash on Windows), or
    ''' the whole string if there is none. A trailing separator gives an empty string.
    ''' </summary>
    Public Function StripFileName(ByVal x As String) As String
        Dim i As Integer
        ' The loop scans backwards, so the first separator it finds is the last one. For example,
        ' "C:\a\b.txt" gives "b.txt".
        For i = Len(x) To 1 Step -1
            If Mid(x, i, 1) = System.IO.Path.DirectorySeparatorChar Then Return Mid(x, i + 1)
        Next
        Return x
    End Function

End Module
