''' <summary>
''' Builds the shared gDataArray from the text files named in gsSelectedFiles, so it must run after
''' the settings that fill gsSelectedFiles and gbLicensed are read. Each kept line is prefixed with
''' the position of its file in the selection; unlicensed runs also get reminder entries.
''' </summary>
Module modIO


    Public Sub LoadData()

        ' The names are split on commas and each gets ".txt" and the startup folder added; a name
        ' whose file does not exist is skipped without a message.
        Dim arFiles() As String = Split(gsSelectedFiles, ",")
        gDataArray = New ArrayList()

        Dim i, ifnum As Integer
        Dim sFilename, s As String

        For i = 0 To UBound(arFiles)

            sFilename = Application.StartupPath & "\" & arFiles(i) & ".txt"
            If System.IO.File.Exists(sFilename) Then
                Try
                    ifnum = FreeFile() 'stream open
                    FileOpen(ifnum, sFilename, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
                    Do While Not EOF(ifnum)

                        s = LineInput(ifnum) 'read line
                        s = Trim(s)

                        If s <> "" Then

                            gDataArray.Add(CStr(i) & ":" & s) 'info so as to not be ordered alphabetically

                            If gbLicensed = False Then
                                ' The count includes earlier reminders, so a reminder is added
                                ' whenever the array reaches 25, 50 and so on.
                                If (gDataArray.Count / 25) = Int(gDataArray.Count / 25) Then 'if 1 in 25
                                    gDataArray.Add("L:Order your license today to remove this message")
                                End If
                            End If

                        End If

                    Loop
                Catch ex As Exception
                    ' Lines read before the failure stay in the array.
                    MsgBox("Unable to read file '" & arFiles(i) & "'.", , "Error")
                Finally
                    FileClose(ifnum)
                End Try
            End If
        Next

        ' This keeps the array from ever being empty, even when no file is found or every line is
        ' blank.
        If gDataArray.Count = 0 Then gDataArray.Add("M:Select a file with data.")

    End Sub

End Module
