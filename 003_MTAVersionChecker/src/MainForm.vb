Imports System.Net
Imports C1.C1Zip
Imports System.Net.Mail

Public Class MainForm

    Public AppDir As String

    Public wc As WebClient

    Public Sub KillLorroTec()
        'used to shut down other instances of the application, after an upgrade has been downloaded.
        Dim p As Process
        For Each p In Process.GetProcessesByName("LorroTec")
            p.Kill()
        Next
    End Sub

    Public Sub Download()
        wc = New WebClient
        AddHandler wc.DownloadProgressChanged, AddressOf OnDownloadProgressChanged
        AddHandler wc.DownloadFileCompleted, AddressOf OnFileDownloadCompleted

        Try
            wc.DownloadFileAsync(New Uri("http://www.updates.example/LorroTec/Updates/MTAUpdate.zip"), (AppDir & "\MTAUpdate.zip"))
        Catch ex As Exception
            MessageBox.Show(ex.ToString, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OnDownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        'Download progress indicator
        lblDownloadedBytes.Text = FormatNumber(e.BytesReceived.ToString, 0, TriState.False, TriState.False, TriState.True) & " bytes downloaded out of " & FormatNumber(e.TotalBytesToReceive.ToString, 0, TriState.False, TriState.False, TriState.True)
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    Private Sub OnFileDownloadCompleted(ByVal sender As Object, ByVal e As ComponentModel.AsyncCompletedEventArgs)
        'The file download is complete.  Install the files and display success to user.
        If e.Cancelled Then
            MessageBox.Show("Download cancelled by user.", "File download aborted", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf e.Error IsNot Nothing Then
            MessageBox.Show("An error occurred during the download.", "Check Internet connection.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            KillLorroTec()
            ExpandDataFile(AppDir, (AppDir & "\MTAUpdate.zip"))
            DeleteFiles()
            MessageBox.Show("LorroTec has successfully upgraded to version " & GetVersionFromServer() & " and will now open.", "Upgrade successful.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Process.Start(IO.Path.Combine(AppDir, "lorrotec.exe"))
            Me.Close()
        End If
    End Sub

    Public Sub DeleteFiles()
        Try
            'delete the app location file used to initiate the verison checker
            Dim s As String
            s = My.Computer.FileSystem.SpecialDirectories.Temp & "\MTAv3ApplicationLocation.txt"
            If My.Computer.FileSystem.FileExists(s) Then My.Computer.FileSystem.DeleteFile(s, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)

            s = AppDir & "\MTAUpdate.zip"
            If My.Computer.FileSystem.FileExists(s) Then My.Computer.FileSystem.DeleteFile(s, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error deleting location data file.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            NotifySupport(ex.Message, ex.ToString, "Error deleting location data file.", "MainForm-87")
        End Try
    End Sub

    Public Function GetVersionFromServer() As String
        'Creates a WebRequest, of type ftp, using Webrequest.Create and the ftp address
        'This provides a template, or framework to build our connection. Note that the template is as generic as possible
        Try
            Dim ftpString As String = "ftp://ftp.updates.example/updates/Version.txt"
            Dim ftpRequest As FtpWebRequest = DirectCast(WebRequest.Create(ftpString), FtpWebRequest)
            'Request that we download the file
            ftpRequest.Method = WebRequestMethods.Ftp.DownloadFile

            'Provide our login credentials.  
            'This process does not verify connection, it simply provides a login string for the FTPServer

            ftpRequest.Credentials = New NetworkCredential("FTP_USER", "FTP_PASSWORD")
            Using response As FtpWebResponse = DirectCast(ftpRequest.GetResponse(), FtpWebResponse)

                'After creating the connection, now we need to do something with it.  We need to read back the version text
                Dim responseStream = response.GetResponseStream

                Using reader As New IO.StreamReader(responseStream, System.Text.Encoding.UTF8)

                    GetVersionFromServer = reader.ReadToEnd()
                    Return GetVersionFromServer
                End Using
            End Using
        Catch ex As Exception
            If ex.Message = "The remote server returned an error: (530) Not logged in." Then
                'There must have been a delay in the network layer when starting the app.
                'The problem immediately clears itself if another function is called.
            Else
                MessageBox.Show(ex.Message, "Error getting version number from server.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                NotifySupport(ex.Message, ex.ToString, "Error getting version number from server.", "Mainform-114")
            End If
            Return String.Empty
        End Try
    End Function

    Public Function GetAppDir() As String
        'We create a text file called "MTAv3ApplicationLocation.txt" in the temp files, at LorroTec startup
        'Here we read that file and find out the location of the application.
        'The file location is then used to download and install the update
        Dim LocationFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\MTAv3ApplicationLocation.txt"
        Dim locationText As String = String.Empty
        Try
            locationText = My.Computer.FileSystem.ReadAllText(LocationFile, System.Text.Encoding.UTF8)
            Return locationText
        Catch ex As Exception

            If InStr(ex.Message, "Could not find file") > Nothing Then
                MessageBox.Show("This program is designed to be started internally by LorroTec.", "Program will now close.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                NotifySupport(ex.Message, ex.ToString, "This program is designed to be started internally by LorroTec.", "Program will now close.")
                End
            ElseIf InStr(ex.Message, "because it is being used by another process.") > Nothing Then
                'terminate the procedure - the app is already starting.
                'maybe the application has been started but has hung.
                End
            Else
                'advice to user and terminate
                MessageBox.Show(ex.Message, "Error getting data location.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                NotifySupport(ex.Message, ex.ToString, "Error getting data location.", "MainForm-127")
                End
            End If
        End Try

    End Function

    Public Sub ExpandDataFile(ByVal LocationText As String, ByVal UpdateFile As String)
        Dim datafile As New C1ZipFile

        If datafile Is Nothing Then
            MessageBox.Show("datafile is nothing")
            End
        End If

        ' Check that MTAUpdate.zip is a valid zip file.
        Try
            If C1ZipFile.IsZipFile(AppDir & "\MTAUpdate.zip") = False Then
                MessageBox.Show("Network error, Sorry. Please try again.", "Error on download.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error opening upgrade zip file. Please try again.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            NotifySupport(ex.Message, ex.ToString, "Error opening upgrade zip file. Please try again.", "MainForm-156")
            End
        End Try

        ' Open the Zip archive.
        Dim extracted As Boolean = False
        Try
            datafile.Open(UpdateFile)
            datafile.Entries.ExtractFolder(AppDir)
            extracted = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error extracting upgrade zip file. Please try again.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            NotifySupport(ex.Message, ex.ToString, "Error extracting upgrade zip file. Please try again.", "MainForm-165")
        Finally
            datafile.Close()
        End Try
        If Not extracted Then End
    End Sub

    Public Sub NotifySupport(ByVal ExceptionMessage As String, ByVal ExceptionDetail As String, ByVal MessageBoxMessage As String, ByVal MessageBoxHeader As String)
        'A mail message is sent to the developer whenever certain errors occur.
        Dim s As String = String.Empty
        Dim subject As String = String.Empty
        Try
            subject = "Error upgrading MTA at " & Now.ToString
            s = "ex.Message = " & ExceptionMessage & vbCrLf & _
            "exception detail = " & ExceptionDetail & vbCrLf & vbCrLf & _
            "MessageBox message = " & MessageBoxMessage & vbCrLf & _
            "MessageBox header = " & MessageBoxHeader & vbCrLf & vbCrLf & _
            "App path = " & My.Application.Info.DirectoryPath & vbCrLf & _
            "Op System = " & My.Computer.Info.OSFullName & vbCrLf & _
            ".Local time = " & My.Computer.Clock.LocalTime & vbCrLf & _
            "User name = " & My.User.Name & vbCrLf & _
            "Is Administrator = " & My.User.IsInRole("Administrator") & vbCrLf & _
            "Stack trace = " & My.Application.Info.StackTrace & vbCrLf
        Catch ex As Exception
        End Try
        SendEmail(subject, s)
    End Sub

    Private Sub SendEmail(ByVal Subject As String, ByVal Body As String)
        Try
            Dim Mail As New MailMessage()
            'Set From, To, Subject and Body
            With Mail
                .From = New MailAddress("support@mail.example", "MTA")
                .To.Add("support@mail.example")
                .IsBodyHtml = False
                .Subject = Subject
                .Body = Body
                .Priority = MailPriority.High
            End With
            'send message
            Dim SMTP As New SmtpClient("smtp.gmail.com", 587)

            SMTP.Credentials = New Net.NetworkCredential("support@mail.example", "SMTP_PASSWORD")
            SMTP.EnableSsl = True

            SMTP.Send(Mail)
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AppDir = GetAppDir()
        Try
            Download()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error updating MTA.  Please try again.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            NotifySupport(ex.Message, ex.ToString, "Error updating MTA.  Please try again.", "MainForm-173")
        End Try
        
    End Sub
End Class
