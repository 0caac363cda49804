' One class, so that the tests, which share one screen and keyboard, run one after another.
Public Class SiteblockerTests

    Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../.."))

    Shared Function Begin(folder As String) As Process
        Return Process.Start(New ProcessStartInfo("mono", Root & "/src/bin/Debug/net48/SiteBlocker.exe") With {.WorkingDirectory = folder})
    End Function

    <Fact>
    Public Sub StartOpensTheWindow()
        Using program = Begin(Directory.CreateTempSubdirectory().FullName)
            Dim search = Process.Start("timeout", "30 xdotool search --sync --name ""Harbor Lane Labs""")
            search.WaitForExit()
            program.Kill(True)
            Assert.Equal(0, search.ExitCode)
        End Using
    End Sub

End Class
