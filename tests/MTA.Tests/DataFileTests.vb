Imports System.IO.Compression
Imports LorroTec
Imports LorroTec.m1

' 002_LorroTec, the data file's life (m1 part 3), each job from its menu item or button with its windows answered:
' a data file for the accountant, loading a local backup, a backup to the MTA server, a restore from it,
' a local backup, moving the data file; and an older data file brought up to date.
Public Class DataFileTests

    ' The folder picker is answered OK (it starts at the data folder), the open-file dialog with the given file; the
    ' rest as the shared tests answer them.
    Friend Shared Function Answer(window As Form, Optional file As String = Nothing) As String
        If window.GetType().Name <> "DialogForm" Then Return AnswerWindow(window)
        Dim name = window.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown)
        If name IsNot Nothing Then name.Text = file
        Press(window, "OK", "Open")
        Return window.Text
    End Function

    ' The company of the data file an archive holds, read with the program's own loading.
    Private Shared Function CompanyIn(archive As String) As String
        Dim folder = NewFolder("unzip")
        ZipFile.ExtractToDirectory(archive, folder)
        Dim inUse = ConnectionString
        ConnectionString = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & folder & "\LorroTec.mdb"
        Reload()
        Dim company = mysettings.CompanyName
        ConnectionString = inUse
        Reload()
        Directory.Delete(folder, True)
        Return company
    End Function

    ' The dealer's folder on the backup server stand-in, removed when the test ends.
    Private Shared Function ServerFolder() As String
        Return Path.Combine(ServerRoot, "ftp", "httpdocs", "UserData", mysettings.CompanyName & " ID-" & mysettings.Dealer_ID)
    End Function

    <Fact>
    Public Sub CreatesADataFileForTheAccountant()
        Dim dir = NewDealer("k1")
        Dim shown = Answering(Sub() LorroTec.My.MyProject.Forms.fm1.MenuDataFileToAccountant.PerformClick(), Function(w) Answer(w))
        Dim exported = Directory.GetFiles(dir, "Exported MTA data file for Test Motors on *.mta3").Single()
        Assert.Contains(shown, Function(said) said.StartsWith("Data file saved. | The MTA data file has been saved as "))
        Assert.Equal("Test Motors", CompanyIn(exported))
        EndDealer(dir)
    End Sub

    <Fact>
    Public Sub SavesALocalBackup()
        Dim dir = NewDealer("k5")
        Answering(Sub() LorroTec.My.MyProject.Forms.fm1.tsmiBackupCurrent.PerformClick(), Function(w) Answer(w))
        Assert.Equal("Test Motors", CompanyIn(Directory.GetFiles(dir, "Test Motors ID-1 *.mta3").Single()))
        EndDealer(dir)
    End Sub

    <Fact>
    Public Sub BacksUpToTheServer()
        Dim dir = NewDealer("k3")
        Dim server = ServerFolder()
        ' The exit test's online backup of the same dealer may be left there from the run before.
        If Directory.Exists(server) Then Directory.Delete(server, True)
        Try
            Answering(Sub() LorroTec.My.MyProject.Forms.fm1.tmsiBackupCurrentDataToMTAServer.PerformClick())
            Assert.Equal("Test Motors", CompanyIn(Directory.GetFiles(server, "Test Motors ID-1 *.mta3").Single()))
        Finally
            If Directory.Exists(server) Then Directory.Delete(server, True)
            EndDealer(dir)
        End Try
    End Sub

    ' The backup listed first is chosen, once (Finished pressed after this tick, as it asks for a confirmation).
    <Fact>
    Public Sub RestoresFromTheServer()
        Dim dir = NewDealer("k4")
        Dim server = ServerFolder()
        Try
            Assert.True(CreateBackUp(EnumIsProgramClosing.No, IsUpload.Yes, "Test Motors ID-1 backup.mta3", False, ShowDoneWindow.No, False))
            mysettings.DefaultVATRate = 5
            SettingsTableAdapter.Update(mysettings)
            Dim chosen = False
            Dim shown = Answering(Sub() LorroTec.My.MyProject.Forms.fm1.tmsiRestoreDataFromMTAServer.PerformClick(),
                                  Function(w)
                                      Dim list = TryCast(w, fmRestoreFromServer)
                                      If list Is Nothing Then Return AnswerWindow(w)
                                      If chosen Then Return Nothing
                                      chosen = True
                                      list.dgRestore.CurrentCell = list.dgRestore.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                                      list.BeginInvoke(New Action(AddressOf list.btnFinished.PerformClick))
                                      Return list.Text
                                  End Function)
            Assert.Contains("Restoration completed. | File successfully restored.", shown)
            Assert.Equal(20.0, mysettings.DefaultVATRate)
        Finally
            If Directory.Exists(server) Then Directory.Delete(server, True)
            EndDealer(dir)
        End Try
    End Sub

    ' The current data goes to the MTA server first; the backup's folder then holds the data file in use.
    <Fact>
    Public Sub LoadsALocalDataFile()
        Dim dir = NewDealer("k2")
        Dim backups = NewFolder("backups")
        Dim backup = Path.Combine(backups, "Test Motors.mta3")
        Assert.True(CreateBackUp(EnumIsProgramClosing.No, IsUpload.No, backup, False, ShowDoneWindow.No, False))
        mysettings.CompanyName = "Renamed Motors"
        SettingsTableAdapter.Update(mysettings)
        Dim server = ServerFolder()
        Try
            Dim shown = Answering(Sub() LorroTec.My.MyProject.Forms.fm1.RestoreDToolStripMenuItem_Click(Nothing, Nothing), Function(w) Answer(w, backup))
            Assert.Contains("Restoration completed. | File successfully restored.", shown)
            Assert.Equal("Test Motors", mysettings.CompanyName)
            Assert.Equal(backups, MdbFolder)
            Assert.Single(Directory.GetFiles(server, "Renamed Motors ID-1 *.mta3"))
        Finally
            If Directory.Exists(server) Then Directory.Delete(server, True)
            EndDealer(dir)
            Directory.Delete(backups, True)
        End Try
    End Sub

    ' The data file is copied to a folder without one, which the program then works from.
    <Fact>
    Public Sub MovesTheDataFile()
        Dim dir = NewDealer("k6")
        For Each column As DataColumn In ds.Settings.Columns ' as the dealer details and preferences forms leave them
            If mysettings.IsNull(column) AndAlso Not column.ExtendedProperties.Contains("local") Then mysettings(column) = If(column.DataType Is GetType(String), "", If(column.DataType Is GetType(Date), CObj(Today), Convert.ChangeType(0, column.DataType)))
        Next
        SettingsTableAdapter.Update(mysettings)
        Dim moved = NewFolder("moved")
        Answering(Sub()
                      Dim prefs As New fmPreferences
                      prefs.Show()
                      prefs.FolderBrowserDialog1.SelectedPath = moved
                      prefs.btnChangeDataFile_Click(Nothing, Nothing)
                  End Sub, Function(w) Answer(w))
        Assert.Equal(moved, MdbFolder)
        Assert.Equal("Test Motors", mysettings.CompanyName)
        EndDealer(moved)
        Directory.Delete(dir, True)
    End Sub

    ' A data file from before a column was added gains it, so the program's adapters can read it again.
    <Fact>
    Public Sub OlderDataFileGainsTheMissingColumns()
        Dim dir = NewDealer("older")
        CreateOleDbCommand("CREATE TABLE Old AS SELECT WarrantyType, Company, DealerCost, DealerPrice FROM Warranty", ConnectionString)
        CreateOleDbCommand("DROP TABLE Warranty", ConnectionString)
        CreateOleDbCommand("ALTER TABLE Old RENAME TO Warranty", ConnectionString)
        Assert.ThrowsAny(Of Exception)(Sub() FillWarrantyTable(ConnectionString))
        UpdateMdbFileStructure()
        FillWarrantyTable(ConnectionString)
        EndDealer(dir)
    End Sub
End Class
