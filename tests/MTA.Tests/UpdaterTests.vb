' 001_MTAv3Updater run as a process against the FTP stand-in (stubs/Servers).
Public Class UpdaterTests

    ' Started as m1.CheckForUpgrade starts it, from LorroTec's folder.
    <Fact>
    Public Sub EndsLorroTecDownloadsTheNewFilesAndStartsItAgain()
        Dim work = NewFolder("u1")
        Dim app = CopyOfLorroTec(work)
        Dim ftp = Path.Combine(ServerRoot, "ftp", "httpdocs", "lorrotec", "buildupdates")
        ' Removing the app's copy means the byte comparison below can only pass if the updater
        ' fetched this file.
        File.Delete(Path.Combine(app, "InStockMargins.mdb"))
        MakeLorroTec(Path.Combine(app, "LorroTec.exe"), Path.Combine(work, "old.txt"))
        ' The FTP copy gets restarted.txt rather than old.txt, so that file appearing shows the
        ' downloaded program was started.
        MakeLorroTec(Path.Combine(ftp, "LorroTec.exe"), Path.Combine(work, "restarted.txt"))
        ' Putting the work folder in the content makes these files differ from any earlier run's.
        File.WriteAllText(Path.Combine(ftp, "ZipForge.dll"), "ZipForge " & work)
        File.WriteAllText(Path.Combine(ftp, "InStockMargins.mdb"), "InStockMargins " & work)
        Try
            Dim running = StartLorroTec(Path.Combine(app, "LorroTec.exe"))
            Using updater = Process.Start(Path.Combine(app, "MTAv3Updater.exe"))
                ' False after 120 seconds fails the test instead of hanging it.
                Assert.True(updater.WaitForExit(120000))
            End Using

            ' The updater must have ended the program already running.
            Assert.True(running.HasExited)
            For Each name In {"LorroTec.exe", "ZipForge.dll", "InStockMargins.mdb"}
                Assert.Equal(File.ReadAllBytes(Path.Combine(ftp, name)), File.ReadAllBytes(Path.Combine(app, name)))
            Next
            Assert.True(WaitFor(Function() File.Exists(Path.Combine(work, "restarted.txt"))))
        Finally
            ' Clears the shared FTP folder so later tests start without these files.
            For Each name In {"LorroTec.exe", "ZipForge.dll", "InStockMargins.mdb"}
                File.Delete(Path.Combine(ftp, name))
            Next
        End Try
    End Sub
End Class
