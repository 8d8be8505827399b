Partial Public Class frmRenameFile

    ''' <summary>
    ''' The caller sets this before showing the form. Load puts it in the text box, and OK moves
    ''' StartupPath\Filename.txt.
    ''' </summary>
    Public Filename As String 'name of the file to rename, without ".txt"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim sNewFile As String = Me.txtFile.Text.Trim

        ' Trim has already run, so an all-blank entry lands here and the form stays open for
        ' another try.
        If sNewFile = "" Then
            MsgBox("Enter a file name.", MsgBoxStyle.OkOnly, "Message")
            Me.txtFile.Focus()
            Exit Sub
        End If

        ' This check runs before the move, so entering the unchanged name also reports that the
        ' file already exists.
        If System.IO.File.Exists(Application.StartupPath & "\" & sNewFile & ".txt") = True Then
            MsgBox("File '" & sNewFile & "' already exists.", MsgBoxStyle.OkOnly, "Message")
            Me.txtFile.Focus()
            Exit Sub
        End If

        Try
            System.IO.File.Move(Application.StartupPath & "\" & Filename & ".txt", Application.StartupPath & "\" & sNewFile & ".txt")
        Catch ex As Exception
            MsgBox("Unable to rename '" & Filename & "'.", MsgBoxStyle.OkOnly, "Error")
        End Try

        ' Reached after a successful or a failed move alike; only the two checks above keep the
        ' form open.
        Me.Close()
    End Sub

    Private Sub frmRenameFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Rename " & gsAppName & " File"
        Me.txtFile.Text = Filename
    End Sub

End Class
