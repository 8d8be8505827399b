''' <summary>
''' Check the data and settings rules through the global state the program keeps. LoadData fills
''' gDataArray from the files named in gsSelectedFiles, and GetAllSettings reads the stored
''' settings. The window's ShowText and ApplyFormSettings turn that state into what is shown and
''' where it is placed. Each test starts from FreshStart and then overrides only the globals it
''' needs.
''' </summary>
<Collection("Program")>
Public Class RulesTests

    <Fact>
    Public Sub LoadDataTagsEntriesWithTheirFileAndSkipsBlanksAndMissingFiles()
        FreshStart()
        ' Entries are trimmed and blank lines are skipped. The tag 1 is Two Words' position in the
        ' comma list, counting from 0, so the missing file still takes slot 0.
        File.WriteAllText(Path.Combine(Folder, "Two Words.txt"), " QI " & vbLf & vbLf & "ZA" & vbLf)
        gsSelectedFiles = "Missing,Two Words"
        LoadData()
        Assert.Equal({"1:QI", "1:ZA"}, gDataArray.ToArray())

        gsSelectedFiles = "Missing"
        LoadData()
        ' When no listed file can be read, the array holds a single M message entry instead of
        ' being empty.
        Assert.Equal({"M:Select a file with data."}, gDataArray.ToArray())
    End Sub

    <Fact>
    Public Sub UnlicensedDataHasAReminderAfterEvery25thEntryCounted()
        FreshStart()
        ' L reminders sit at indexes 25, 50, 75 and 100, one after every 25 other entries. Four
        ' reminders out of 111 leave 107 other entries.
        Assert.Equal({25, 50, 75, 100}, From i In Enumerable.Range(0, gDataArray.Count) Where CStr(gDataArray(i)).StartsWith("L:") Select i)
        Assert.Equal(111, gDataArray.Count)
    End Sub

    <Fact>
    Public Sub UnlicensedSettingsIgnoreTheStoredSelectionAndAWrongCodeAndAZeroTime()
        FreshStart()
        SaveSetting(REGAPP, REGSECTION, "selectedfiles", "Two Words")
        SaveSetting(REGAPP, REGSECTION, "license", "WRONG")
        SaveSetting(REGAPP, REGSECTION, "seconds", "9")
        GetAllSettings()
        Assert.False(gbLicensed)
        ' Unlicensed, the stored selection is ignored in favour of the allowed file, while the
        ' stored seconds are still read.
        Assert.Equal("2-Letter Words", gsSelectedFiles)
        Assert.Equal(9, giSeconds)

        ' A stored zero leaves the window's timer at the default seconds times 1000 ms.
        SaveSetting(REGAPP, REGSECTION, "seconds", "0")
        GetAllSettings()
        Using w As New frmWindow
            w.Show()
            Assert.Equal(giDefaultSeconds * 1000, w.timerDelay.Interval)
        End Using
    End Sub

    <Fact>
    Public Sub ShowTextTitlesEachKindOfEntryWrapsInLinearAndPicksInRangeInRandom()
        FreshStart()
        gsSelectedFiles = "First,Second"
        gDataArray = New ArrayList({"1:QI", "L:Order now", "M:Nothing"})
        Using w As New frmWindow
            w.Show()
            ' The title is the file that the entry's number points to: 1 names Second.
            Assert.Equal({"Second", "QI"}, {w.Text, w.lblText.Text})
            w.ShowText(True)
            ' An L entry is titled as a reminder, and an M entry gets the program's plain name.
            Assert.Equal({"Unlicensed reminder", "Order now"}, {w.Text, w.lblText.Text})
            w.ShowText(True)
            Assert.Equal({"Scrabble Coach", "Nothing"}, {w.Text, w.lblText.Text})
            ' Stepping past the last of the three entries wraps the index back to 0 in linear
            ' order.
            Assert.Equal(0, giCurrentElement)

            gsOrder = "Random"
            ' Random order is sampled 30 times to check that the index stays within the three
            ' entries.
            For i = 1 To 30
                w.ShowText(True)
                Assert.InRange(giCurrentElement, 0, 2)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ApplyFormSettingsPlacesCornersCentresManualAndSetsTheFont()
        FreshStart()
        Dim area = Screen.PrimaryScreen.WorkingArea
        Using w As New frmWindow
            w.Show()
            Dim h = area.Height - w.Height, r = area.Width - w.Width
            ' Each case pairs a position with its expected top and left. Corners sit flush against
            ' the working area, and Manual on a fresh start is expected centred, rounded by CInt.
            For Each place In {"Upper-left 0 0", "Upper-right 0 " & r, "Lower-left " & h & " 0", "Lower-right " & h & " " & r,
                               "Manual " & CInt(area.Height / 2 - w.Height / 2) & " " & CInt(area.Width / 2 - w.Width / 2)}
                Dim parts = place.Split(" "c)
                gsPos = parts(0)
                ApplyFormSettings(w)
                Assert.Equal(place, gsPos & " " & w.Top & " " & w.Left)
            Next

            gsFontBold = "N" : gsFontItalic = "Y" : gsFontStrikeout = "Y" : gsFontUnderline = "Y"
            ApplyFormSettings(w)
            ' Only the Y flags add style bits, so bold is missing from the combined style.
            Assert.Equal(FontStyle.Italic Or FontStyle.Strikeout Or FontStyle.Underline, w.lblText.Font.Style)
            Assert.Equal(giDefaultFontSize, w.lblText.Font.SizeInPoints)
        End Using
    End Sub

    <Fact>
    Public Sub DialogsOpenBesideTheWindowAndStayOnTheScreen()
        FreshStart()
        Dim area = Screen.PrimaryScreen.WorkingArea
        Using w As New frmWindow
            w.Show()
            Dim placed As Rectangle
            Dim about = Function()
                            Answering(Sub() w.mnuAbout.PerformClick(),
                                      Sub(f)
                                          placed = f.Bounds
                                          f.Close()
                                      End Sub)
                            Return placed
                        End Function

            Dim beside = about()
            ' By default the dialog is expected above and to the left of the window, with its
            ' bottom-right corner at the window's top-left.
            Assert.Equal({w.Left - beside.Width, w.Top - beside.Height}, {beside.Left, beside.Top})

            gsPos = ""
            ' With gsPos cleared and the window at the top edge, there is no room above. The
            ' dialog is expected just below the window and flush with the screen's right edge.
            w.Bounds = New Rectangle(area.Width \ 2 - 1, 0, area.Width \ 2, 100)
            Dim kept = about()
            Assert.Equal({area.Width - kept.Width, w.Height}, {kept.Left, kept.Top})
        End Using
    End Sub

End Class
