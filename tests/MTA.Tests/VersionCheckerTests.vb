Imports System.IO.Compression

' 003_MTAVersionChecker against the stand-in servers (stubs/Servers): MTAUpdate.zip over HTTP, Version.txt over FTP,
' error mails over SMTP. The checker runs as its own process, as LorroTec starts it (under Mono the WinForms
' synchronisation context posts to the first UI thread of a process, which a test's thread is not, so the download's
' completion would never arrive in the tests' process); xdotool answers its message boxes on the X display.
Public Class VersionCheckerTests

    ' Starts the checker with its temporary folder (where LorroTec leaves MTAv3ApplicationLocation.txt).
    Private Shared Function StartChecker(temp As String) As Process
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(Repo, "003_MTAVersionChecker", "src", "bin", "Debug", "MTAVersionChecker.exe") & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("TMPDIR") = temp
        Return Process.Start(start)
    End Function

    ' Presses Return in the message box of that title once it shows; False when none shows within 60 seconds. The
    ' box is given the keyboard first: a window of the tests' own process may hold it. xdotool is tried again when a
    ' window closes while it searches (BadWindow).
    Private Shared Function Answer(title As String) As Boolean
        Using xdotool = Process.Start(New ProcessStartInfo("timeout", "60 sh -c ""until xdotool search --sync --name '" & title & "' sleep 1 windowfocus --sync %1 key Return; do sleep 1; done""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            xdotool.WaitForExit()
            Return xdotool.ExitCode = 0
        End Using
    End Function

    ' LorroTec, started from its folder on a dealer's data file, finds the newer version at start-up and starts the
    ' checker from its folder (m1.CheckForUpgrade), which ends it, unpacks the update and starts the new program.
    <Fact>
    Public Sub DownloadsAndUnpacksTheUpdateThenStartsLorroTec()
        Dim work = NewFolder("v1")
        Dim app = CopyOfLorroTec(work)
        ' The new program is named as the checker starts it: lorrotec.exe (Linux names keep their case).
        MakeLorroTec(Path.Combine(work, "update", "lorrotec.exe"), Path.Combine(work, "restarted.txt"))
        File.WriteAllText(Path.Combine(work, "update", "ZipForge.dll"), "new")
        Dim zip = Path.Combine(ServerRoot, "http", "LorroTec", "Updates", "MTAUpdate.zip")
        Directory.CreateDirectory(Path.GetDirectoryName(zip))
        File.Delete(zip)
        ZipFile.CreateFromDirectory(Path.Combine(work, "update"), zip)
        Dim version = Path.Combine(ServerRoot, "ftp", "updates", "Version.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(version))
        File.WriteAllText(version, "3.1.0.7")
        Dim dealer = NewDealer("v1-dealer")
        Dim start As New ProcessStartInfo(Path.Combine(Repo, "tools", "LorroTec"), $"""{Path.Combine(app, "LorroTec.exe")}"" ""{Path.Combine(dealer, "LorroTec.mdb")}""") With {.UseShellExecute = False}
        start.EnvironmentVariables("TMPDIR") = work
        start.EnvironmentVariables("HOME") = work
        Try
            Using running = Process.Start(start)
                Assert.True(Answer("Upgrade successful."))
                Assert.True(running.WaitForExit(30000))
            End Using
            Assert.Equal("new", File.ReadAllText(Path.Combine(app, "ZipForge.dll")))
            Assert.False(File.Exists(Path.Combine(app, "MTAUpdate.zip")) OrElse File.Exists(Path.Combine(work, "MTAv3ApplicationLocation.txt")))
            Assert.True(WaitFor(Function() File.Exists(Path.Combine(work, "restarted.txt"))))
        Finally
            File.Delete(zip)
            File.Delete(version)
            EndDealer(dealer)
        End Try
    End Sub

    ' Without the location file it says so, mails support and ends itself (End).
    <Fact>
    Public Sub WithoutTheLocationFileSaysSoMailsSupportAndEnds()
        Dim mail = Path.Combine(ServerRoot, "mail")
        Dim before = If(Directory.Exists(mail), Directory.GetFiles(mail).Length, 0)
        Using checker = StartChecker(NewFolder("v1-temp"))
            Assert.True(Answer("Program will now close."))
            Assert.True(checker.WaitForExit(30000))
        End Using

        Dim sent = Directory.GetFiles(mail).OrderBy(Function(f) f).Skip(before).Select(Function(f) File.ReadAllText(f)).ToList()
        Assert.Single(sent)
        Assert.Contains("Subject: Error upgrading MTA at ", sent(0))
        Assert.Contains("MessageBox message = This program is designed to be started internally by LorroTec.", sent(0))
    End Sub
End Class
