' What the tests share: the program folder, fresh settings, and answers to the dialogs and
' message boxes that the program opens.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFolder)
End Class

' Under dotnet test the program folder (Application.StartupPath) is the test host's folder: the
' word list and icons are copied there for the run, and every file the run adds is removed after it.
Public Class ProgramFolder
    Implements IDisposable

    Private ReadOnly Before As String() = Directory.GetFiles(Folder)

    Public Sub New()
        For Each name In {"2-Letter Words.txt", "ScrabbleCoach32.ico", "ScrabbleCoach16.ico"}
            If Not File.Exists(Path.Combine(Folder, name)) Then
                File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(Folder, name))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each name In Directory.GetFiles(Folder)
            If Array.IndexOf(Before, name) < 0 Then File.Delete(name)
        Next
    End Sub
End Class

Public Module Helpers

    Public ReadOnly Folder As String = Application.StartupPath

    ' Clears the saved settings, then reads icons, settings and data as the program's start does.
    Public Sub FreshStart()
        Try
            DeleteSetting(REGAPP)
        Catch
        End Try
        GetType(frmWindow).Assembly.GetType("ScrabbleCoach.modMain").GetMethod("GetIcons", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
        GetAllSettings()
        LoadData()
        giCurrentElement = 0
    End Sub

    ' Runs body; each dialog or message box that opens meanwhile is handed to the next answer,
    ' which closes it (one beyond the answers, or whose answer fails, is closed). Returns what
    ' each one said: a message box's message, else the dialog's title.
    Public Function Answering(ByVal body As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim said As New List(Of String), failure As Exception = Nothing
        Dim handled As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If handled.Contains(f) OrElse Not f.Visible Then Continue For
                    handled.Add(f)
                    Dim message = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    said.Add(If(message Is Nothing, f.Text, CStr(message.GetValue(f))))
                    Dim answer As Action(Of Form) = If(said.Count <= answers.Length, answers(said.Count - 1), Sub(x) x.Close())
                    f.BeginInvoke(Sub()
                                      Try
                                          answer(f)
                                      Catch ex As Exception
                                          failure = ex
                                          f.Close()
                                      End Try
                                  End Sub)
                Next
            End Sub
        timer.Start()
        Try
            body()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception("An answer failed", failure)
        Return said
    End Function

    ' An answer that clicks the button with this text.
    Public Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Function

    ' Runs body with a notepad.exe first on PATH that records its arguments, one a line; returns
    ' them, or Nothing if it was not started.
    Public Function NotepadGets(ByVal body As Action) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "notepad-" & Guid.NewGuid().ToString("N"))
        Dim script = Path.Combine(dir, "notepad.exe")
        Directory.CreateDirectory(dir)
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" > ""$0.tmp"" && mv ""$0.tmp"" ""$0.args""" & vbLf)
        Process.Start("chmod", "+x """ & script & """").WaitForExit()
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dir & Path.PathSeparator & oldPath)
        Try
            body()
            For i = 1 To 100
                If File.Exists(script & ".args") Then Return File.ReadAllText(script & ".args")
                Threading.Thread.Sleep(50)
            Next
            Return Nothing
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
            Directory.Delete(dir, True)
        End Try
    End Function

    ' Calls a control's or timer's protected On... method, as a key, the mouse or a tick does.
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

End Module
