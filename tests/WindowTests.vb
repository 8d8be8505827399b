<Collection("Program")>
Public Class WindowTests

    <Fact>
    Public Sub StartShowsTheFirstEntryUnderItsFileName()
        FreshStart()
        Dim window As frmWindow = Nothing, word As String = Nothing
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
            Raise(w.timerDelay, "OnTick", EventArgs.Empty)
            Assert.Equal("AB", w.lblText.Text)
            Assert.Equal(giDefaultSeconds * 1000, w.timerDelay.Interval)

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
            Dim items = w.mnuFiles.MenuItems.Cast(Of MenuItem).Skip(2).ToList()
            Assert.True(items.Single(Function(m) m.Text = "2-Letter Words").Checked)
            Dim other = items.Single(Function(m) m.Text = "Vowel Dumps")
            Assert.False(other.Checked)

            gDataArray = New ArrayList({"M:before"})
            Dim said = Answering(Sub() other.PerformClick(), Press("OK"))

            Assert.Equal({"The unlicensed version will only display file '2-Letter Words'."}, said)
            Assert.Equal("2-Letter Words", GetSetting(REGAPP, REGSECTION, "selectedfiles"))
            Assert.Equal("AA", w.lblText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StripFileNameCutsAtThisMachinesLastSeparator()
        Assert.Equal("2-Letter Words.txt", StripFileName("/opt/app\/2-Letter Words.txt"))
        Assert.Equal(If(Path.DirectorySeparatorChar = "\"c, "words.txt", "C:\app\words.txt"), StripFileName("C:\app\words.txt"))
        Assert.Equal("", StripFileName("/opt/app/"))
    End Sub

End Class
