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

End Class
