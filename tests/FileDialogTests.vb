''' <summary>
''' Exercise the rename, manage-files and new-file dialogs against real .txt files written into the
''' program folder. Rename and NewFile open a dialog directly, type a name and press OK, returning
''' any message boxes. ManageFiles opens the manager from a main window and pairs a frmFiles answer
''' with answers for the boxes it raises. NotepadGets wraps the tests that expect the editor to
''' start and returns the arguments it was given.
''' </summary>
<Collection("Program")>
Public Class FileDialogTests

    Private Function Rename(ByVal oldName As String, ByVal newName As String) As List(Of String)
        ' Using disposes the form even if OK has already closed it. The assertion confirms that
        ' Load copied Filename into the box.
        Using f As New frmRenameFile With {.Filename = oldName}
            f.Show()
            Assert.Equal(oldName, f.txtFile.Text)
            f.txtFile.Text = newName
            ' Press("OK") only answers a message box; a clean rename opens none, so the list comes
            ' back empty.
            Return Answering(Sub() f.btnOK.PerformClick(), Press("OK"))
        End Using
    End Function

    <Fact>
    Public Sub RenameMovesTheFileToTheNewName()
        FreshStart()
        File.WriteAllText(Path.Combine(Folder, "Old List.txt"), "QI")

        ' The spaces around the new name are trimmed, so the file ends up as New List.txt with its
        ' content moved intact.
        Assert.Empty(Rename("Old List", " New List "))

        Assert.False(File.Exists(Path.Combine(Folder, "Old List.txt")))
        Assert.Equal("QI", File.ReadAllText(Path.Combine(Folder, "New List.txt")))
    End Sub

    <Fact>
    Public Sub RenameRefusesAnEmptyName()
        FreshStart()
        File.WriteAllText(Path.Combine(Folder, "Kept List.txt"), "ZA")

        ' A blank name is refused before the move, so the old file keeps its content.
        Assert.Equal({"Enter a file name."}, Rename("Kept List", "  "))

        Assert.Equal("ZA", File.ReadAllText(Path.Combine(Folder, "Kept List.txt")))
    End Sub

    ' Opens Manage Files from the window's menu; answer works the dialog, further answers the
    ' boxes it opens.
    Private Function ManageFiles(ByVal answer As Action(Of frmFiles), ByVal ParamArray more() As Action(Of Form)) As List(Of String)
        Using w As New frmWindow
            w.Show()
            ' The frmFiles answer is wrapped as an Action(Of Form) and put first, so it handles
            ' the manager itself while the answers in more take the boxes it opens, in order.
            Return Answering(Sub() w.mnuManageFiles.PerformClick(),
                             {CType(Sub(f) answer(CType(f, frmFiles)), Action(Of Form))}.Concat(more).ToArray())
        End Using
    End Function

    <Fact>
    Public Sub ManageFilesListsWordFilesAndUnlicensedSavesOnlyTheAllowedOne()
        FreshStart()
        File.WriteAllText(Path.Combine(Folder, "Vowel Dumps.txt"), "EUOI")
        ' This marker entry shows whether saving reloaded the data: afterwards entry 0 must be the
        ' first word of the allowed file.
        gDataArray = New ArrayList({"M:before"})
        Dim listed As String() = Nothing, checkedFiles As String() = Nothing

        Dim said = ManageFiles(Sub(f)
                                   listed = f.lstFiles.Items.Cast(Of String).ToArray()
                                   checkedFiles = f.lstFiles.CheckedItems.Cast(Of String).ToArray()
                                   ' Checking a second file while unlicensed makes Select warn,
                                   ' and the stored selection stays the allowed file alone.
                                   f.lstFiles.SetItemChecked(f.lstFiles.Items.IndexOf("Vowel Dumps"), True)
                                   f.btnSelect.PerformClick()
                               End Sub, Press("OK"))

        Assert.Equal({"Manage Files", "The unlicensed version will only display file '2-Letter Words'."}, said)
        Assert.Contains("2-Letter Words", listed)
        Assert.Contains("Vowel Dumps", listed)
        Assert.Equal({"2-Letter Words"}, checkedFiles)
        Assert.Equal("2-Letter Words", GetSetting(REGAPP, REGSECTION, "selectedfiles"))
        Assert.Equal("0:AA", gDataArray(0))
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheFileAndItsRow()
        FreshStart()
        File.WriteAllText(Path.Combine(Folder, "Doomed.txt"), "XU")
        Dim rows As String() = Nothing

        Dim said = ManageFiles(Sub(f)
                                   f.lstFiles.SelectedItem = "Doomed"
                                   f.btnDelete.PerformClick()
                                   rows = f.lstFiles.Items.Cast(Of String).ToArray()
                                   f.btnClose.PerformClick()
                               End Sub, Press("Yes"))

        ' said(0) is the manager's title, so the confirmation text is said(1), and Yes answers it.
        Assert.Equal("Delete 'Doomed'?", said(1))
        Assert.False(File.Exists(Path.Combine(Folder, "Doomed.txt")))
        Assert.DoesNotContain("Doomed", rows)
    End Sub

    <Fact>
    Public Sub EditAsksForASelectionThenHandsNotepadTheQuotedPath()
        FreshStart()
        Dim said As List(Of String) = Nothing
        ' Edit is pressed once with nothing selected, which must warn, then again with a file
        ' selected, which must start the editor.
        Dim args = NotepadGets(Sub() said = ManageFiles(Sub(f)
                                                            f.btnEdit.PerformClick()
                                                            f.lstFiles.SelectedItem = "2-Letter Words"
                                                            f.btnEdit.PerformClick()
                                                            f.btnClose.PerformClick()
                                                        End Sub, Press("OK")))

        Assert.Equal("Select a file to edit.", said(1))
        ' The recorded argument is the full path to the .txt file, plus the line feed the
        ' recording script writes after each argument.
        Assert.Equal(Path.Combine(Folder, "2-Letter Words.txt") & vbLf, args)
    End Sub

    Private Function NewFile(ByVal name As String) As List(Of String)
        Using f As New frmNewFile
            f.Show()
            f.txtFile.Text = name
            Return Answering(Sub() f.btnOK.PerformClick(), Press("OK"))
        End Using
    End Function

    <Fact>
    Public Sub NewFileKeepsAllowedCharactersCreatesItEmptyAndOpensNotepad()
        FreshStart()
        Dim said As List(Of String) = Nothing
        ' The slash and the question mark are dropped from the name, so the file is mylist.txt and
        ' it is created empty.
        Dim args = NotepadGets(Sub() said = NewFile("my/list?"))

        Assert.Empty(said)
        Assert.Equal(0, New FileInfo(Path.Combine(Folder, "mylist.txt")).Length)
        Assert.Equal(Path.Combine(Folder, "mylist.txt") & vbLf, args)
    End Sub

    <Fact>
    Public Sub NewFileRefusesAnEmptyOrExistingName()
        FreshStart()
        ' A name made only of dropped characters counts as empty.
        Assert.Equal({"Enter a file name."}, NewFile("??"))
        File.WriteAllText(Path.Combine(Folder, "Taken.txt"), "")
        Assert.Equal({"File 'Taken' already exists."}, NewFile("Taken"))
    End Sub

End Class
