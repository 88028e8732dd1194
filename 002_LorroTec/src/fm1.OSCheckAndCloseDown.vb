Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works out RecommendedOSUpgrade again: the look-up services need TLS 1.2, which Windows gives
    ''' from Windows 7 (version 6.1). On an older Windows the user is told to upgrade.
    ''' </summary>
    Public Sub GetVersion()
        With Environment.OSVersion
            RecommendedOSUpgrade = .Platform = PlatformID.Win32NT AndAlso .Version < New Version(6, 1)
        End With
        If RecommendedOSUpgrade Then
            MessageBox.Show("Online look-ups need Windows 7 or later." & vbCrLf & vbCrLf & "Please upgrade the operating system of this computer to use them.", "Operating system upgrade recommended.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Called when the data file could not be moved to its new folder: the program is no longer
    ''' working on a file it can keep, so it tells the user and closes.
    ''' </summary>
    Public Sub CloseDownDueToTempDataFileUsage()
        MessageBox.Show("The data file could not be moved to the selected folder, so the program will now close." & vbCrLf & vbCrLf & "Restart it to carry on with the data file in its usual folder.", "The program will now close.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CloseApplicationOpenWindows()
        End
    End Sub

End Class
