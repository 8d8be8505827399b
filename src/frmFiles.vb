' Manages the .txt files in the application's startup folder and lets the user choose which ones
' are active. LoadFiles fills a checked list with each file's name minus its extension, ticking
' those named in the saved "selectedfiles" setting. The new and rename actions open other forms
' and then reload the list; edit hands the file to Notepad. btnSelect writes the checked names
' back, comma-joined, to that setting and to the shared gsSelectedFiles, then calls LoadData and
' resets giCurrentElement before closing.
Option Explicit On 
Public Class frmFiles

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim f As New frmNewFile
        f.ShowDialog()
        LoadFiles()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If lstFiles.SelectedIndex = -1 Then
            MsgBox("Select a file to edit.", MsgBoxStyle.OkOnly, "Message")
            Exit Sub
        End If

        Dim szFile As String
        szFile = CStr(lstFiles.SelectedItem)

        ' The list holds names without extension, so ".txt" is appended again, and the whole path
        ' is quoted so a folder or name containing spaces reaches Notepad as one argument.
        System.Diagnostics.Process.Start("notepad.exe", """" & Application.StartupPath & System.IO.Path.DirectorySeparatorChar & szFile & ".txt" & """")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lstFiles.SelectedIndex = -1 Then
            MsgBox("Select a file to delete.", MsgBoxStyle.OkOnly, "Message")
            Exit Sub
        End If

        Dim szFile As String
        szFile = CStr(lstFiles.SelectedItem)

        If MsgBox("Delete '" & szFile & "'?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
            Try
                System.IO.File.Delete(Application.StartupPath & "\" & szFile & ".txt")
                ' The item is removed only after Delete returns, so a failed delete leaves the
                ' entry in the list.
                lstFiles.Items.Remove(szFile)
            Catch ex As Exception
                MsgBox("Unable to delete '" & szFile & "'.", MsgBoxStyle.OkOnly, "Error")
            End Try
        End If

    End Sub

    Private Sub frmFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFiles()
    End Sub

    Private Sub LoadFiles()
        '   for each file in the directory
        '       if its an txt file
        '       strip off extension
        '       add to listbox

        Dim bExists As Boolean
        Dim szFile As String
        ' If no selection was ever saved, gsRestrictToFile serves as the default, and splitting on
        ' commas yields the names that are checked below.
        Dim szSelectedFiles() As String

        'get the current file list

        szSelectedFiles = Split(GetSetting(REGAPP, REGSECTION, "selectedfiles", gsRestrictToFile), ",")

        lstFiles.Items.Clear()

        Dim files(), file As String, j As Integer
        files = System.IO.Directory.GetFiles(Application.StartupPath & "\")

        For Each file In files

            bExists = False
            szFile = StripFileName(file)
            ' The match ignores case, so "Notes.TXT" qualifies, and the next step drops its last
            ' four characters to leave "Notes".
            If LCase(Strings.Right(szFile, 4)) = ".txt" Then

                szFile = Mid(szFile, 1, Len(szFile) - 4)

                For j = 0 To UBound(szSelectedFiles)
                    ' Both sides are trimmed and lowercased, so a saved " notes" still ticks
                    ' "Notes".
                    If LCase(Trim(szSelectedFiles(j))) = LCase(Trim(szFile)) Then bExists = True
                Next

                ' The second argument sets the item's checked state.
                lstFiles.Items.Add(szFile, bExists)

            End If

        Next

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Dim i As Integer
        Dim szFiles As String

        If lstFiles.CheckedItems.Count = 0 Then
            If MsgBox("No files selected.  Nothing will display.  Continue?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        'save selected files, make active

        If lstFiles.CheckedItems.Count = 0 Then
            szFiles = ""
        Else
            For i = 0 To lstFiles.CheckedItems.Count - 1
                ' szFiles starts as Nothing, which VB treats as equal to "", so no comma goes
                ' before the first name; checking "a" and "b" gives "a,b".
                If szFiles <> "" Then szFiles = szFiles & ","
                szFiles = szFiles & lstFiles.CheckedItems.Item(i)
            Next
        End If

        SaveSetting(REGAPP, REGSECTION, "selectedfiles", szFiles)
        gsSelectedFiles = szFiles

        ' The user's choice is saved first, then both the setting and gsSelectedFiles are
        ' overwritten with the single permitted file.
        If Not gbLicensed Then
            gsSelectedFiles = gsRestrictToFile
            SaveSetting(REGAPP, REGSECTION, "selectedfiles", gsSelectedFiles)
            MsgBox("The unlicensed version will only display file '" & gsRestrictToFile & "'.", MsgBoxStyle.OkOnly, "Message")
        End If


        LoadData()
        giCurrentElement = 0

        Me.Close()
    End Sub

    Private Sub btnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRename.Click
        If lstFiles.SelectedIndex = -1 Then
            MsgBox("Select a file to rename.", MsgBoxStyle.OkOnly, "Message")
            Exit Sub
        End If

        Dim szFile As String
        szFile = CStr(lstFiles.SelectedItem)

        Dim f As New frmRenameFile
        f.Filename = szFile
        ' ShowDialog blocks, so the following reload sees any rename made in the dialog.
        f.ShowDialog()

        LoadFiles()

    End Sub
End Class
