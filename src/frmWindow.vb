''' <summary>
''' Shows entries from gDataArray one at a time in lblText, advancing on timerDelay ticks, menu
''' items or arrow keys, in "Linear" order or at random. Each entry is "command:text", and the part
''' before the first colon picks the window caption. Hovering over the label swaps the caption for a
''' hint, and SavedText holds the real caption so MouseLeave can put it back. The context menu is
''' rebuilt on every popup with the .txt files in the startup folder; picking one reloads the data
''' through modIO.LoadData and restarts the display. Window size, and position in "Manual" mode, are
''' written to REGAPP/REGSECTION on close and on exit.
''' </summary>
Public Class frmWindow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Last pointer coordinates over lblText, updated on every mouse move.
    ''' </summary>
    Private mx As Int32
    Private my As Int32

    ''' <summary>
    ''' Real caption to restore when the pointer leaves the label, because mouse moves overwrite
    ''' Text with a hint.
    ''' </summary>
    Private SavedText As String

#Region "Form Load"
    Private Sub frmWindow_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Reapplies the stored appearance settings on every resize.
        ApplyFormSettings(Me)
    End Sub
    Private Sub BuildToolTips()
        Dim tt As New ToolTip
        tt.AutoPopDelay = 5000
        tt.InitialDelay = 500
        tt.ReshowDelay = 500
        tt.ShowAlways = True
        tt.SetToolTip(lblText, "Right-click for menu")
    End Sub

    Private Sub frmWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SavedText = gsAppName
        Text = gsAppName

        '   build tooltips
        '
        Me.BuildToolTips()

        '   apply form settings
        '
        ApplyFormSettings(Me)

        'load text
        ShowText(True)

    End Sub
#End Region

#Region "Form Closing"
    Private Sub frmWindow_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Top and left are saved only in "Manual" position mode, while width and height are always
        ' saved.
        If gsPos = "Manual" Then
            SaveSetting(REGAPP, REGSECTION, "top", Top)
            SaveSetting(REGAPP, REGSECTION, "left", Left)
        End If
        SaveSetting(REGAPP, REGSECTION, "width", Width)
        SaveSetting(REGAPP, REGSECTION, "height", Height)

        ' Hides the tray icon before the form goes away.
        NotifyIcon1.Visible = False

    End Sub

#End Region

#Region "Handle Menu Clicks"
    '
    '   exit program
    '
    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ExitApp()

    End Sub

    '
    '   load the Settings form
    '
    Private Sub mnuSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
        LoadSettings()
    End Sub

    Private Sub mnuFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFiles.Click

    End Sub

    '
    '   load the About form
    '
    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        LoadAbout()
    End Sub

    Private Sub mnuOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOrder.Click
        LoadOrder()
    End Sub
#End Region

#Region "Show Text"
    ''' <summary>
    ''' Splits the current entry at its first colon: "L" gives a fixed reminder caption, "M" gives
    ''' the app name, and any other prefix is read with Val as an index into the comma-split
    ''' gsSelectedFiles. For example, entry "1:Hello" with files "a,b" gives caption "b" and label
    ''' "Hello". Increment only advances the index in "Linear" mode.
    ''' </summary>
    Public Sub ShowText(ByVal Increment As Boolean)

        Dim iPosition As Int32
        Dim sCommand As String
        Dim sText As String

        Dim SelectedFiles As String() = Split(gsSelectedFiles, ",")

        '   if random, get a random index from 0 to the last element
        '
        If gsOrder = "Random" Then
            ' Rnd() is in [0,1), so Int gives 0 to Count-1; e.g. Count 5 and Rnd 0.93 give 4.65,
            ' then 4.
            giCurrentElement = Int(Rnd() * (gDataArray.Count))
        End If

        '   get the text to be displayed
        '
        Dim s As String = CStr(gDataArray.Item(giCurrentElement))

        'find location of ":" and split
        iPosition = InStr(s, ":")
        ' Mid is 1-based, so "M:Hi" with the colon at 2 gives command "M" and text "Hi".
        If iPosition > 0 Then
            sCommand = Mid(s, 1, iPosition - 1)
            sText = Mid(s, iPosition + 1)
        End If

        '   act on command if any
        '
        Select Case sCommand

            Case "L"
                Text = "Unlicensed reminder"
            Case "M"
                Text = gsAppName
            Case Else
                ' Val("2") is 2, selecting the third file name.
                Text = SelectedFiles(Val(sCommand))

        End Select
        ' Keeps the hover-restore caption in step with the entry just shown.
        SavedText = Text

        '   place text on form
        '
        lblText.Text = sText

        '   increment text
        '

        If gsOrder = "Linear" Then
            ' Callers pass False to show the current entry again without moving on, as resume and
            ' file reload do.
            If Increment Then
                giCurrentElement += 1
                ' Wraps past the end: with Count 3, index 2 becomes 3, which is greater than 2, so
                ' it becomes 0.
                If giCurrentElement > (gDataArray.Count - 1) Then
                    giCurrentElement = 0
                End If
            End If
        End If

    End Sub
#End Region

#Region "Handle Timer Events"
    ''' <summary>
    ''' Each tick re-reads giSeconds, so a 1 ms interval set for an immediate tick lasts one tick
    ''' before the configured period returns; e.g. 10 seconds gives 10000 ms.
    ''' </summary>
    Private Sub timerDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerDelay.Tick

        '   reset the interval in case the user changed the number of seconds
        '
        timerDelay.Interval = giSeconds * 1000
        'this is to the next item
        ShowText(True) 'pass "true" to cause it to increment next time

    End Sub
#End Region

#Region "Form Mouse Move"
    Private Sub lblText_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles lblText.MouseMove

        mx = e.X
        my = e.Y

        ' Only Text changes here; SavedText keeps the real caption for MouseLeave.
        Text = "Right-click for menu"
    End Sub
#End Region

    Private Sub mnuPauseResume_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles mnuPauseResume.Click

        ' Pausing appends " (paused)", which is nine characters, to the saved caption. Resuming
        ' cuts the last nine characters, so "Notes (paused)" becomes "Notes". It then sets a 1 ms
        ' interval so the timer fires almost at once.
        If timerDelay.Enabled Then
            Text = SavedText & " (paused)"
            SavedText = Text
            timerDelay.Enabled = False
            mnuPauseResume.Text = "&Resume"
        Else
            Text = Mid(Text, 1, Len(Text) - 9)
            SavedText = Text
            timerDelay.Interval = 1
            ShowText(False)
            timerDelay.Enabled = True
            mnuPauseResume.Text = "&Pause"
        End If

    End Sub

#Region "Methods loading Forms and closing app"
    Private Sub LoadAbout()
        Dim f As New frmAbout
        ' The dialog is placed beside the main window and shown modally.
        PositionWindow(f)
        f.ShowDialog()

    End Sub

    Private Sub LoadSettings()
        Dim f As New frmSettings
        PositionWindow(f)
        f.ShowDialog()

        'save positions if manual
        If gsPos = "Manual" Then
            ' After the modal settings dialog returns, the position is saved again in Manual mode
            ' and the appearance is reapplied.
            SaveSetting(REGAPP, REGSECTION, "top", Top)
            SaveSetting(REGAPP, REGSECTION, "left", Left)
        End If

        'load in case the appearance changed
        ApplyFormSettings(Me)
    End Sub
    Private Sub LoadFiles()
        Dim f As New frmFiles
        PositionWindow(f)
        f.ShowDialog()

        'stop the delay timer so that new text will be shown right away
        timerDelay.Enabled = False
        ' Disabling, setting 1 ms and re-enabling restarts the countdown, so the next tick comes
        ' almost at once and then restores the giSeconds period.
        timerDelay.Interval = 1
        timerDelay.Enabled = True
        ShowText(False)
    End Sub
    Private Sub LoadOrder()
        Dim f As New frmOrder
        PositionWindow(f)
        f.ShowDialog()
    End Sub
    '
    '   exit the program
    '
    Private Sub ExitApp()

        '   save states
        '
        If gsPos = "Manual" Then
            ' End stops the program at once, so settings and the tray icon are handled here first.
            SaveSetting(REGAPP, REGSECTION, "top", Top)
            SaveSetting(REGAPP, REGSECTION, "left", Left)
        End If
        SaveSetting(REGAPP, REGSECTION, "width", Width)
        SaveSetting(REGAPP, REGSECTION, "height", Height)

        NotifyIcon1.Visible = False

        End

    End Sub
#End Region

#Region "Form MouseDown"
    Private Sub lblText_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblText.MouseDown

    End Sub
#End Region

    ''' <summary>
    ''' Chooses the side by comparing this window's Left and Top with half the primary working area,
    ''' puts f next to it, then clamps f inside. For example, with a width of 1920 and Left 1200,
    ''' 1200 is at least 960, so f.Left = 1200 - f.Width.
    ''' </summary>
    Private Sub PositionWindow(ByRef f As Form)

        '   determine which direction the effectby whether the window is in the left/top half of the screen

        Dim RightSide As Boolean
        Dim LowerPart As Boolean

        RightSide = True            '   default; right side of the screen
        If Left >= (Screen.PrimaryScreen.WorkingArea.Width / 2) Then
            RightSide = False       '   on left side
        End If

        LowerPart = True            '   default; lower part of the screen
        If Top >= (Screen.PrimaryScreen.WorkingArea.Height / 2) Then
            LowerPart = False       '   on upper part
        End If

        If RightSide Then
            f.Left = Left + Width
        Else
            f.Left = Left - f.Width
        End If

        If LowerPart Then
            f.Top = Top + Height
        Else
            f.Top = Top - f.Height
        End If

        If f.Top < 0 Then
            f.Top = 0
        End If

        If (f.Top + f.Height) > Screen.PrimaryScreen.WorkingArea.Height Then
            f.Top = Screen.PrimaryScreen.WorkingArea.Height - f.Height
        End If

        If f.Left < 0 Then
            f.Left = 0
        End If

        If (f.Left + f.Width) > Screen.PrimaryScreen.WorkingArea.Width Then
            f.Left = Screen.PrimaryScreen.WorkingArea.Width - f.Width
        End If

    End Sub

    Private Sub mnuNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNext.Click
        ShowText(True)

    End Sub

    Private Sub mnuPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click
        ' ShowText has already moved the index past the shown entry, so going back two and calling
        ' ShowText(True) shows the previous one. With Count 5 and entry 0 shown, the index is 1;
        ' 1-2 = -1, and (-1+10) Mod 5 = 4, which shows the last entry. Adding 2*Count keeps the
        ' operand non-negative, since VB Mod keeps the sign of the dividend.
        giCurrentElement -= 2
        If giCurrentElement < 0 Then
            giCurrentElement = (giCurrentElement + 2 * gDataArray.Count) Mod gDataArray.Count
        End If
        ShowText(True)

    End Sub
    Private Sub frmWindow_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Keyboard navigation and pause work only in "Linear" order.
        If gsOrder = "Linear" Then
            Select Case e.KeyCode
                Case Keys.Left, Keys.Up
                    mnuPrevious_Click(sender, e)
                Case Keys.Right, Keys.Down
                    mnuNext_Click(sender, e)
                Case Keys.Space
                    mnuPauseResume_Click(sender, e)
            End Select

        End If
    End Sub
    Private Sub mnuManageFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageFiles.Click
        LoadFiles()

    End Sub

    Private Sub ContextMenu1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        BuildContextMenu()
    End Sub
    Private Sub BuildContextMenu()

        '   build the context menu. items will differ based on if it is licensed or not

        Dim SelectedFiles() As String
        Dim arr As ArrayList

        Dim f As MenuItem
        Dim i As Int32
        Dim bSelected As Boolean
        Dim j As Int32
        Dim s As String
        Dim g As String

        '   visibility of items 
        '

        '   order
        '
        If gsOrder = "Random" Then
            mnuSep0.Visible = False
            mnuPrevious.Visible = False
            mnuNext.Visible = False
        Else
            mnuSep0.Visible = True
            mnuPrevious.Visible = True
            mnuNext.Visible = True
        End If

        '   the order item is only shown when unlicensed
        '
        If gbLicensed Then
            mnuOrder.Visible = False
        Else
            mnuOrder.Visible = True
        End If

        '   remove the file items added last time, keeping the first two items
        '
        For i = mnuFiles.MenuItems.Count - 1 To 2 Step -1
            ' Removes items from the end backward so the remaining indexes stay valid, keeping the
            ' first two fixed items.
            f = mnuFiles.MenuItems(i)
            mnuFiles.MenuItems.Remove(f)
        Next

        '   get the list of selected files
        '
        SelectedFiles = Split(GetSetting(REGAPP, REGSECTION, "selectedfiles", gsRestrictToFile), ",")

        '   collect the text files in the program folder
        '
        arr = New ArrayList
        Dim Files() As String = System.IO.Directory.GetFiles(Application.StartupPath & "\")
        For i = 0 To Files.Length - 1
            g = StripFileName(Files(i))
            ' Keeps names whose last four characters, lowercased, are ".txt", minus the extension;
            ' "Report.TXT" becomes "Report".
            s = LCase(Strings.Right(g, 4))
            If s = ".txt" Then
                g = Mid(g, 1, Len(g) - 4)
                arr.Add(g)
            End If
        Next

        ' Sorts the file names alphabetically before they go into the menu.
        arr.Sort()

        '   add docs to the menu, checked when selected
        '
        For i = 0 To arr.Count - 1

            bSelected = False
            s = CStr(arr(i))
            ' Matching is trimmed and case-insensitive, so " notes" in the setting checks "Notes".
            For j = 0 To UBound(SelectedFiles)
                If LCase(Trim(SelectedFiles(j))) = LCase(Trim(s)) Then
                    bSelected = True
                End If
            Next

            f = New MenuItem
            f.Text = s
            f.Checked = bSelected
            mnuFiles.MenuItems.Add(f)

            ' Each new item gets the click handler; the items are removed on the next popup.
            AddHandler f.Click, AddressOf delegateContextMenuFileClick

        Next

    End Sub

    Private Sub delegateContextMenuFileClick(ByVal sender As Object, ByVal e As EventArgs)
        '   set the selected files to the file clicked on
        '

        Dim f As MenuItem
        Dim s As String

        ' The clicked item's text becomes the saved selection, but when unlicensed it is
        ' overwritten with gsRestrictToFile and saved again.
        f = CType(sender, MenuItem)
        s = f.Text

        SaveSetting(REGAPP, REGSECTION, "selectedfiles", s)
        gsSelectedFiles = s

        If Not gbLicensed Then
            gsSelectedFiles = gsRestrictToFile
            SaveSetting(REGAPP, REGSECTION, "selectedfiles", gsSelectedFiles)
            MsgBox("The unlicensed version will only display file '" & gsRestrictToFile & "'.", , "Message")
        End If

        ' Reloads the data, starts at the first entry, shows it without advancing, and forces an
        ' almost immediate tick.
        modIO.LoadData()
        giCurrentElement = 0
        ShowText(False)
        timerDelay.Interval = 1
        timerDelay.Enabled = True
    End Sub

    Private Sub lblText_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblText.MouseLeave
        ' Restores the caption that the hover hint replaced.
        Text = SavedText
    End Sub
End Class
