Imports LorroTec

' Module m1, part 1: the typing filters of the forms' boxes, the cipher of the passwords kept in Settings, loading the
' data file into ds, and the online log when its server cannot be reached.
Public Class M1Part1Tests

    ' Each KeyPress filter hands back an allowed character (Backspace included) and NullChar for any other.
    <Fact>
    Public Sub InputChecksLetThroughOnlyTheirCharacters()
        Check(AddressOf m1.IsDigitOnlyChar, "0159" & vbBack, "a.-+ ,")
        Check(AddressOf m1.IsAmountOnlyChar, "07." & vbBack, "-a, ")
        Check(AddressOf m1.IsPositiveAmountOnlyChar, "07.", "-a")
        Check(AddressOf m1.IsPositiveOrNegativeAmountOnlyChar, "07.-", "a+ ")
        Check(AddressOf m1.IsAlphaNumericOnly, "aZ9 ", ".-+")
        Check(AddressOf m1.IsRegistrationCharOnly, "AZ9 ", ".-+")
        Check(AddressOf m1.IsTelephoneCharsOnly, "07+()- ", "a.")
        Assert.Equal("K"c, m1.IsRegistrationCharOnly("k"c))
    End Sub

    Private Shared Sub Check(filter As Func(Of Char, Char), allowed As String, refused As String)
        For Each c In allowed
            Assert.Equal(c, filter(c))
        Next
        For Each c In refused
            Assert.Equal(ControlChars.NullChar, filter(c))
        Next
    End Sub

    <Fact>
    Public Sub PasswordsKeptInSettingsAreEncryptedAndReadBack()
        Dim stored = m1.EncryptString("Garage2024£")
        Assert.DoesNotContain("Garage", stored)
        Assert.NotEqual(stored, m1.EncryptString("Garage2024£"))
        Assert.Equal("Garage2024£", m1.DecryptString(stored))
    End Sub

    ' A copy of the shipped (empty) data file with a dealer and a contact written into it is loaded the way the start does.
    <Fact>
    Public Sub LoadDataFillsDsFromTheDataFile()
        Dim folder = Path.Combine(Path.GetTempPath(), "m1part1-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.Copy(Path.Combine(AppContext.BaseDirectory, "LorroTec.mdb"), Path.Combine(folder, "LorroTec.mdb"))
        Dim cs = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & folder & "\LorroTec.mdb"
        m1.CreateOleDbCommand("INSERT INTO Settings (CompanyName) VALUES ('Test Motors')", cs)
        m1.CreateOleDbCommand("INSERT INTO Contacts (Name) VALUES ('A Buyer')", cs)
        Dim key = "Software\ObvoNix\LorroTec\mdbFolder"
        Dim registered = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(key)?.GetValue("mdbFolder")
        Try
            m1.MdbFolder = folder
            m1.LoadData(False, False, "", m1.PasswordRequest.ask)
            Assert.True(m1.DataLoaded)
            Assert.Equal("Test Motors", m1.mysettings.CompanyName)
            Assert.Equal("A Buyer", m1.ds.Contacts(0).Name)
            Assert.Equal(1, m1.ContactsSource.Count)
            Assert.Equal(0, m1.PISource.Count)
        Finally
            m1.MdbFolder = Nothing
            m1.DataLoaded = False
            If registered Is Nothing Then Microsoft.Win32.Registry.CurrentUser.DeleteSubKey(key, False) Else Microsoft.Win32.Registry.CurrentUser.CreateSubKey(key).SetValue("mdbFolder", registered)
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' Nothing listens on port 1: the entry is lost, quickly, and the caller goes on.
    <Fact>
    Public Sub AddLogOnLineWithTheLogServerDownNeitherThrowsNorHangs()
        Dim settings = LorroTec.My.MySettings.Default
        Dim saved = settings("MTADBConnectionString")
        settings("MTADBConnectionString") = "Data Source=127.0.0.1,1;Initial Catalog=MTADB;User ID=u;Password=p;Connection Timeout=60"
        Try
            Dim watch = Stopwatch.StartNew()
            m1.AddLogOnLine("test entry", "detail", m1.LogCode.CodeError)
            Assert.True(watch.Elapsed.TotalSeconds < 10)
        Finally
            settings("MTADBConnectionString") = saved
        End Try
    End Sub

End Class
