' One class, so that the tests, which share one screen and keyboard, run one after another.
Public Class SiteblockerTests

    ''' <summary>
    ''' Goes four folders up from the test build output, where the stubs and src folders are found.
    ''' </summary>
    Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../.."))

    Shared Function Begin(folder As String) As Process
        ' Each test gets its own temporary folder, passed to the start script as its only
        ' argument.
        Return Process.Start("bash", {Root & "/stubs/start", folder})
    End Function

    <Fact>
    Public Sub StartOpensTheWindow()
        Using start = Begin(Directory.CreateTempSubdirectory().FullName)
            Dim search = Process.Start("timeout", "30 xdotool search --sync --name ""Harbor Lane Labs""")
            search.WaitForExit()
            ' Killing the whole tree before asserting leaves nothing running if the search fails;
            ' exit code 0 means the window appeared within 30 seconds.
            start.Kill(True)
            Assert.Equal(0, search.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub BlockSitesPutsTheServedListInPlaceOfHosts()
        ' Runs once without and once with a leftover c:/WinSB/%Sites% folder; both runs must end
        ' with that folder removed.
        For Each sitesFolderThere In {False, True}
            Dim folder = Directory.CreateTempSubdirectory().FullName
            If sitesFolderThere Then Directory.CreateDirectory(folder & "/c:/WinSB/%Sites%")
            Using start = Begin(folder)
                ' Presses Return once a second, at most 60 times, until the start process exits.
                For i = 1 To 60
                    If start.WaitForExit(1000) Then Exit For
                    Process.Start("xdotool", "key Return").WaitForExit()
                Next
                start.Kill(True)
            End Using
            ' On Linux the backslashes stay literal, so hosts is one file named with the whole
            ' path, not nested folders.
            Assert.Equal(File.ReadAllText(Root & "/stubs/uploads/hosts"), File.ReadAllText(folder & "/C:\Windows\System32\drivers\etc\hosts"))
            Assert.False(File.Exists(folder & "/C:/Windows/System32/drivers/etc/hosts"))
            Assert.False(Directory.Exists(folder & "/c:/WinSB"))
        Next
        ' Offline, the program says why it could not block sites, and stays open.
        Dim offline As New ProcessStartInfo("mono", Root & "/src/bin/Debug/net48/SiteBlocker.exe") With {.WorkingDirectory = Directory.CreateTempSubdirectory().FullName}
        offline.Environment("http_proxy") = "http://127.0.0.1:9"
        Using app = Process.Start(offline)
            Process.Start("timeout", "30 xdotool search --sync --name ""Harbor Lane Labs""").WaitForExit()
            For i = 1 To 3
                Process.Start("xdotool", "key Return").WaitForExit()
                Threading.Thread.Sleep(1000)
            Next
            ' Three Returns a second apart must leave the app running.
            Assert.False(app.HasExited)
            app.Kill()
        End Using
    End Sub

End Class
