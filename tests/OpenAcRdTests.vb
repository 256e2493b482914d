' Runs the built OpenAcRd.exe with mono in a fresh folder, as the program that starts it would.
Public Class OpenAcRdTests
    ''' <summary>
    ''' Each test instance gets its own random folder, so documents and the log never carry over
    ''' between tests.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(folder)
        For Each document In {"a.pdf", "my doc.pdf"}
            ' Every document is a copy of the reader file from the test output folder, stored
            ' under a name the lists use.
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "reader"), Path.Combine(folder, document))
        Next
    End Sub

    ' Writes the list, runs the program (pressing Return in its message box if asked) and waits for the readers.
    Private Function Run(list As String, answerMessageBox As Boolean, readersStarted As Integer) As String()
        ' On Unix the backslashes are ordinary characters, so this Windows-style path becomes one
        ' file name directly inside the folder.
        Dim listFile = Path.Combine(folder, "C:\Program Files\Wellness Profile 6.3\Temp\tmpAcroRd.txt")
        File.WriteAllText(listFile, list)
        Dim program = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OpenAcRd.exe") & """") With {.WorkingDirectory = folder, .UseShellExecute = False})
        If answerMessageBox Then
            ' With --sync, xdotool waits for a window titled exactly OpenAcRd before pressing
            ' Return.
            Dim messageBox = Process.Start("xdotool", "search --sync --name ^OpenAcRd$ key Return")
            If Not messageBox.WaitForExit(30000) Then messageBox.Kill()
            Assert.True(messageBox.HasExited AndAlso messageBox.ExitCode = 0, "no message box showed")
        End If
        If Not program.WaitForExit(30000) Then program.Kill()
        Assert.True(program.HasExited AndAlso program.ExitCode = 0, "OpenAcRd did not quit by itself")
        Assert.False(File.Exists(listFile), "the list was not deleted")
        Dim log = Path.Combine(folder, "opened.log")
        ' Polls up to 100 times at 100 ms, about 10 seconds, until the log holds at least
        ' readersStarted lines.
        For tries = 1 To 100
            If File.Exists(log) AndAlso File.ReadAllLines(log).Length >= readersStarted Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return File.ReadAllLines(log)
    End Function

    <Fact>
    Public Sub OpensEachListedDocumentAndEndsQuietlyOnTrailingBlanks()
        ' Sorting makes the check independent of the order in which the lines were logged.
        Dim opened = Run("""a.pdf""" & vbCrLf & "my doc.pdf" & vbCrLf & "   ", False, 2)
        Assert.Equal({Path.Combine(folder, "a.pdf"), Path.Combine(folder, "my doc.pdf")}, opened.OrderBy(Function(line) line))
    End Sub

    <Fact>
    Public Sub ShowsAnErrorThenStillDeletesTheListAndQuits()
        ' The empty second line is expected to stop the list after a.pdf, with the message box
        ' answered.
        Dim opened = Run("a.pdf" & vbCrLf & vbCrLf & "my doc.pdf" & vbCrLf, True, 1)
        Assert.Equal({Path.Combine(folder, "a.pdf")}, opened)
    End Sub
End Class
