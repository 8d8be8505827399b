' Filters the typed name down to letters, digits, spaces, periods, underscores and brackets, then
' creates an empty .txt file of that name in the startup folder and opens it in Notepad. An empty
' or already existing name keeps the dialog open for correction, while success or a creation error
' closes it.
Imports System.IO
Partial Public Class frmNewFile

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'cancel the creation of the memory file.
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'create the specified memory file.
        Dim sFile As String
        Dim sNewFile As String
        Dim iLen As Integer
        Dim iPos As Integer

        sFile = Me.txtFile.Text.Trim

        iLen = Len(sFile)
        ' Walks the trimmed text one character at a time and skips any character not listed, so
        ' "my file!.v2" becomes "my file.v2".
        For iPos = 1 To iLen
            Select Case Mid(sFile, iPos, 1)
                Case " ", "."
                    'included.
                Case "a" To "z", "A" To "Z"
                    'included.
                Case "0" To "9"
                    'included.
                Case "_", "(", ")", "[", "]", "{", "}"
                    'included.
                Case Else
                    'not included.
                    GoTo NextLoop
            End Select
            'if this point is reached, then our character is included.
            sNewFile = sNewFile & Mid(sFile, iPos, 1)
NextLoop:
        Next

        ' Shows the user the filtered name that will actually be used.
        Me.txtFile.Text = sNewFile

        If Me.txtFile.Text = "" Then
            MsgBox("Enter a file name.", MsgBoxStyle.OkOnly, "Message")
            Me.txtFile.Focus()
            Exit Sub
        End If

        ' Output mode would truncate an existing file, so an existing name is refused.
        If File.Exists(Application.StartupPath & "\" & sNewFile & ".txt") = True Then
            MsgBox("File '" & sNewFile & "' already exists.", MsgBoxStyle.OkOnly, "Message")
            Me.txtFile.Focus()
            Exit Sub
        End If

        'create empty file.
        Dim fnum As Integer

        Try
            fnum = FreeFile()
            ' Opening for output and closing at once leaves a zero-length file.
            FileOpen(fnum, Application.StartupPath & "\" & sNewFile & ".txt", OpenMode.Output, OpenAccess.Write, OpenShare.Shared)
            FileClose(fnum)

            ' Quotes the path so one containing spaces reaches Notepad as a single argument.
            System.Diagnostics.Process.Start("notepad.exe", """" & Application.StartupPath & Path.DirectorySeparatorChar & sNewFile & ".txt" & """")
        Catch
            MsgBox("Error creating file.", MsgBoxStyle.OkOnly, "Error")
        End Try

        Me.Close()
    End Sub

    Private Sub frmNewFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "New " & gsAppName & " File"
    End Sub

End Class
