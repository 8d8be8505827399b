<Collection("Program")>
Public Class FileDialogTests

    Private Function Rename(ByVal oldName As String, ByVal newName As String) As List(Of String)
        Using f As New frmRenameFile With {.Filename = oldName}
            f.Show()
            Assert.Equal(oldName, f.txtFile.Text)
            f.txtFile.Text = newName
            Return Answering(Sub() f.btnOK.PerformClick(), Press("OK"))
        End Using
    End Function

    <Fact>
    Public Sub RenameMovesTheFileToTheNewName()
        FreshStart()
        File.WriteAllText(Path.Combine(Folder, "Old List.txt"), "QI")

        Assert.Empty(Rename("Old List", " New List "))

        Assert.False(File.Exists(Path.Combine(Folder, "Old List.txt")))
        Assert.Equal("QI", File.ReadAllText(Path.Combine(Folder, "New List.txt")))
    End Sub

    <Fact>
    Public Sub RenameRefusesAnEmptyName()
        FreshStart()
        File.WriteAllText(Path.Combine(Folder, "Kept List.txt"), "ZA")

        Assert.Equal({"Enter a file name."}, Rename("Kept List", "  "))

        Assert.Equal("ZA", File.ReadAllText(Path.Combine(Folder, "Kept List.txt")))
    End Sub

End Class
