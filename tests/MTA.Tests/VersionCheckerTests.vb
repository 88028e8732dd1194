Imports System.IO.Compression

' 003_MTAVersionChecker: unpacking the update with the C1Zip stand-in as MainForm.ExpandDataFile calls it.
Public Class VersionCheckerTests

    <Fact>
    Public Sub ExpandDataFile_UnpacksTheUpdateIntoTheApplicationFolder()
        Dim dir = Path.Combine(Path.GetTempPath(), "v1-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "src"))
        File.WriteAllText(Path.Combine(dir, "src", "Version.txt"), "3.0.99")
        Directory.CreateDirectory(Path.Combine(dir, "src", "Reports"))
        File.WriteAllText(Path.Combine(dir, "src", "Reports", "PDI.rpt"), "rpt")
        Dim app = Path.Combine(dir, "app")
        Directory.CreateDirectory(app)
        ZipFile.CreateFromDirectory(Path.Combine(dir, "src"), Path.Combine(app, "MTAUpdate.zip"))

        Dim form As New MTAVersionChecker.MainForm()
        form.AppDir = app
        form.ExpandDataFile(app, Path.Combine(app, "MTAUpdate.zip"))

        Assert.Equal("3.0.99", File.ReadAllText(Path.Combine(app, "Version.txt")))
        Assert.True(File.Exists(Path.Combine(app, "Reports", "PDI.rpt")))
        form.Dispose()
    End Sub
End Class
