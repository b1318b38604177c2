''' <summary>
''' Starts the Extend assembly under mono and drives its windows through xdotool, whose window ids
''' the Xdo helper returns as trimmed output, so each search feeds the next mousemove. Searches with
''' --sync block until a matching window appears, while the unsynced poll returns an empty string
''' once the password form is gone, bounded by a 20-second deadline. The test clicks in the main
''' window, types a wrong password, clicks the visible OK window, then requires the process to exit
''' with code 0 within 20 seconds. The Finally block kills a still-running process so a failed
''' assertion does not leave it running.
''' </summary>
Public Class ExtendTests

    ' Runs xdotool on the test run's display and gives what it prints; an xdotool still running
    ' after 20 seconds is killed.
    Private Shared Function Xdo(ByVal args As String) As String
        Dim info As New ProcessStartInfo("xdotool", args)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using xdotool As Process = Process.Start(info)
            Dim output As Task(Of String) = xdotool.StandardOutput.ReadToEndAsync()
            If Not xdotool.WaitForExit(20000) Then xdotool.Kill()
            Return output.Result.Trim()
        End Using
    End Function

    <Fact>
    Public Sub WrongPasswordShowsMessageAndEndsProgram()
        Dim info As New ProcessStartInfo("mono", """" & GetType(Extend).Assembly.Location & """")
        info.UseShellExecute = False
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using app As Process = Process.Start(info)
            Try
                Dim main As String = Xdo("search --sync --onlyvisible --name ^Extend$")
                Xdo("mousemove --window " & main & " 148 52 click 1")
                Dim password As String = Xdo("search --sync --onlyvisible --name ""^Enter Password:$""")
                Assert.NotEqual("", password)
                Xdo("mousemove --window " & password & " 140 60 type wrong")
                Xdo("mousemove --window " & password & " 144 103 click 1")
                ' Once the password form has closed, the only visible window named OK is the
                ' message box's button.
                Dim deadline As Date = Now.AddSeconds(20)
                Do While Xdo("search --onlyvisible --name ""^Enter Password:$""") <> "" AndAlso Now < deadline
                Loop
                Dim ok As String = Xdo("search --sync --onlyvisible --name ^OK$")
                Xdo("mousemove --window " & ok & " 10 10 click 1")
                Assert.True(app.WaitForExit(20000))
                Assert.Equal(0, app.ExitCode)
            Finally
                If Not app.HasExited Then app.Kill()
            End Try
        End Using
    End Sub

End Class
