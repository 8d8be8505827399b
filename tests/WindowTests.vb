''' <summary>
''' Drive the main window as a user would: start it through modMain.main; raise timer ticks, key
''' presses, mouse moves and menu popups with Raise; and click menu items. The tests then check the
''' text shown, the title, the timer and the saved settings. FreshStart gives the default file in
''' linear order, so the entries run AA, AB, AD and so on, ending with ZA.
''' </summary>
<Collection("Program")>
Public Class WindowTests

    <Fact>
    Public Sub StartShowsTheFirstEntryUnderItsFileName()
        FreshStart()
        Dim window As frmWindow = Nothing, word As String = Nothing
        ' main runs as the body. Its window is the first form answered, and closing it there lets
        ' the body finish.
        Dim said = Answering(Sub() modMain.main(),
                             Sub(f)
                                 window = CType(f, frmWindow)
                                 word = window.lblText.Text
                                 f.Close()
                             End Sub)

        Assert.Equal({"2-Letter Words"}, said)
        Assert.Equal("AA", word)
        Assert.True(window.TopMost)
        Assert.Equal(New Size(giDefaultFormWidth, giDefaultFormHeight), window.Size)
        Assert.NotNull(window.NotifyIcon1.Icon)
    End Sub

    <Fact>
    Public Sub TickShowsTheNextEntryAndTheReminderAfterThe25th()
        FreshStart()
        Using w As New frmWindow
            w.Show()
            ' A raised tick moves from AA to AB and leaves the interval at the default seconds in
            ' milliseconds.
            Raise(w.timerDelay, "OnTick", EventArgs.Empty)
            Assert.Equal("AB", w.lblText.Text)
            Assert.Equal(giDefaultSeconds * 1000, w.timerDelay.Interval)

            ' Index 25 holds the first L reminder, so the next tick shows the reminder under its
            ' own title.
            giCurrentElement = 25
            Raise(w.timerDelay, "OnTick", EventArgs.Empty)
            Assert.Equal("Unlicensed reminder", w.Text)
            Assert.Equal("Order your license today to remove this message", w.lblText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FilesMenuChecksTheSelectedFileAndUnlicensedKeepsIt()
        FreshStart()
        File.WriteAllText(Path.Combine(Folder, "Vowel Dumps.txt"), "EUOI")
        Using w As New frmWindow
            w.Show()
            Raise(w.ContextMenu1, "OnPopup", EventArgs.Empty)
            ' Skip(2) leaves only the per-file items, which are present once the raised popup has
            ' run.
            Dim items = w.mnuFiles.MenuItems.Cast(Of MenuItem).Skip(2).ToList()
            Assert.True(items.Single(Function(m) m.Text = "2-Letter Words").Checked)
            Dim other = items.Single(Function(m) m.Text = "Vowel Dumps")
            Assert.False(other.Checked)

            gDataArray = New ArrayList({"M:before"})
            ' Picking another file while unlicensed warns and keeps the allowed selection. The
            ' marker entry is replaced, so AA shows again.
            Dim said = Answering(Sub() other.PerformClick(), Press("OK"))

            Assert.Equal({"The unlicensed version will only display file '2-Letter Words'."}, said)
            Assert.Equal("2-Letter Words", GetSetting(REGAPP, REGSECTION, "selectedfiles"))
            Assert.Equal("AA", w.lblText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StripFileNameCutsAtThisMachinesLastSeparator()
        Assert.Equal("2-Letter Words.txt", StripFileName("/opt/app\/2-Letter Words.txt"))
        ' Off Windows, a backslash path contains none of this machine's separators, so it comes
        ' back whole.
        Assert.Equal(If(Path.DirectorySeparatorChar = "\"c, "words.txt", "C:\app\words.txt"), StripFileName("C:\app\words.txt"))
        ' A path that ends in a separator yields an empty name.
        Assert.Equal("", StripFileName("/opt/app/"))
    End Sub

    Private Sub Key(ByVal w As frmWindow, ByVal k As Keys)
        Raise(w, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    <Fact>
    Public Sub PauseAndResumeByMenuAndSpace()
        FreshStart()
        Using w As New frmWindow
            w.Show()
            Dim menu As Action = Sub() w.mnuPauseResume.PerformClick()
            Dim space As Action = Sub() Key(w, Keys.Space)
            ' Each pairing pauses by one means and resumes by the other, so the menu and Space are
            ' each checked in both roles.
            For Each pauseThenResume In New Action()() {New Action() {menu, space}, New Action() {space, menu}}
                pauseThenResume(0).Invoke()
                Assert.Equal("2-Letter Words (paused)", w.Text)
                Assert.False(w.timerDelay.Enabled)
                Assert.Equal("&Resume", w.mnuPauseResume.Text)
                pauseThenResume(1).Invoke()
                Assert.Equal("2-Letter Words", w.Text)
                Assert.True(w.timerDelay.Enabled)
                Assert.Equal("&Pause", w.mnuPauseResume.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub NextAndPreviousWrapInLinearAndHideInRandom()
        FreshStart()
        Using w As New frmWindow
            w.Show()
            Raise(w.timerDelay, "OnTick", EventArgs.Empty)
            Dim shown As New List(Of String)
            ' Starting from AB: Previous gives AA, Up wraps from the first entry to the last (ZA),
            ' Right wraps forward to AA, then Next and a tick step on to AB and AD.
            For Each move As Action In {Sub() w.mnuPrevious.PerformClick(), Sub() Key(w, Keys.Up), Sub() Key(w, Keys.Right),
                                        Sub() w.mnuNext.PerformClick(), Sub() Raise(w.timerDelay, "OnTick", EventArgs.Empty)}
                move()
                shown.Add(w.lblText.Text)
            Next
            Assert.Equal({"AA", "ZA", "AA", "AB", "AD"}, shown)

            gDataArray = New ArrayList({"M:only"})
            giCurrentElement = 0
            ' With a single entry, Left wraps onto that same entry.
            Key(w, Keys.Left)
            Assert.Equal("only", w.lblText.Text)

            gsOrder = "Random"
            Raise(w.ContextMenu1, "OnPopup", EventArgs.Empty)
            ' In random order the popup hides Next and Previous, and Down leaves the index
            ' unchanged.
            Assert.False(w.mnuNext.Visible Or w.mnuPrevious.Visible)
            Key(w, Keys.Down)
            Assert.Equal(0, giCurrentElement)
        End Using
    End Sub

    <Fact>
    Public Sub HoverHintReplacesTheTitleUntilTheMouseLeaves()
        FreshStart()
        Using w As New frmWindow
            w.Show()
            ' A mouse move over the label swaps the hint into the title, and leaving restores the
            ' file-name title.
            Raise(w.lblText, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
            Assert.Equal("Right-click for menu", w.Text)
            Raise(w.lblText, "OnMouseLeave", EventArgs.Empty)
            Assert.Equal("2-Letter Words", w.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingSavesTheSizeAndOnlyInManualThePosition()
        ' Runs once per position: the size is saved each time, top only for Manual, and closing
        ' must hide the tray icon.
        For Each position In {"Lower-right", "Manual"}
            FreshStart()
            gsPos = position
            Dim w As New frmWindow
            w.Show()
            w.Size = New Size(300, 80)
            Dim top = w.Top
            w.Close()
            Assert.Equal({"300", "80", If(position = "Manual", CStr(top), "")},
                         {GetSetting(REGAPP, REGSECTION, "width"), GetSetting(REGAPP, REGSECTION, "height"), GetSetting(REGAPP, REGSECTION, "top")})
            Assert.False(w.NotifyIcon1.Visible)
        Next
    End Sub

End Class
