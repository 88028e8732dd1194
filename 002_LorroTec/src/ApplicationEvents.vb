Imports Microsoft.VisualBasic.ApplicationServices

Namespace My

    ' The application events: a data file given on the command line at start-up, and what MTA does when it closes.
    Partial Friend Class MyApplication

        ''' <summary>The data file MTA was started with (a double-clicked backup, fm1.StartupAndRepairs.vb:91); "" when none. fm1's Load hands it to InitialiseCYRODOR.</summary>
        Public DataFileName As String = ""

        ''' <summary>
        ''' A backed-up data file (.mta3) or a LorroTec.mdb double-clicked: its folder becomes the data
        ''' folder (fm1.StartupAndRepairs.vb:86) and its data the data file there, which the start-up then loads.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup
            If e.CommandLine.Count = 0 Then Exit Sub
            DataFileName = IO.Path.GetFullPath(e.CommandLine(0))
            MdbFolder = IO.Path.GetDirectoryName(DataFileName)
            If Not OpenMTADataFile(DataFileName, True) Then MdbFolder = ""
        End Sub

        ''' <summary>
        ''' MTA closing (Exit, the idle time-out, or the main window closed): with "Automatic backup
        ''' uploads to MTA server when program closes?" set, the data is saved and backed up to the MTA
        ''' server; without it a user at the computer (not a time-out) is first recommended to set it
        ''' (fmRecommendOnlineBackup, OK sets it). Then every window closes and the program ends.
        ''' </summary>
        Public Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
            Dim Dealer As MTAv3DataSet.SettingsRow = m1.mysettings ' (here in My, mysettings would name My.MySettings)
            If Dealer IsNot Nothing Then
                If Not Dealer.AutoUploadBackup AndAlso Not TimingOut AndAlso New fmRecommendOnlineBackup().ShowDialog() = DialogResult.OK Then Dealer.AutoUploadBackup = True
                If Dealer.AutoUploadBackup Then SaveData(EnumIsProgramClosing.Yes, IsUpload.Yes)
            End If
            CloseApplicationOpenWindows()
            End
        End Sub
    End Class
End Namespace
