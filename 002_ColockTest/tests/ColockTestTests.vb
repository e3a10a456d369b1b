Imports System.IO
Imports Xunit

Public Class ColockTestTests

    ' Runs xdotool and gives the first line it printed (a window id for search).
    Private Shared Function Xdotool(ByVal args As String) As String
        Using p = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            If Not p.WaitForExit(30000) Then p.Kill()
            Return p.StandardOutput.ReadToEnd().Split(ControlChars.Lf)(0)
        End Using
    End Function

    ' End stops the whole process, so the built program runs as a child and is driven from outside.
    <Fact>
    Public Sub FailedCheckShowsMessageAndOkEndsProgram()
        Dim exe = Path.Combine(Path.GetDirectoryName(New Uri(GetType(ColockTestTests).Assembly.CodeBase).LocalPath), "ColockTest.exe")
        Using app = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Dim form = Xdotool("search --sync --onlyvisible --name ""^Colock Test Form$""")
            Xdotool("mousemove --window " & form & " 140 100 click 1")
            Dim box = Xdotool("search --sync --onlyvisible --name ""^ColockTest$""")
            Assert.False(app.HasExited)
            Xdotool("key --window " & box & " Return")
            Assert.True(app.WaitForExit(10000))
            Assert.Equal(0, app.ExitCode)
        End Using
    End Sub

End Class
