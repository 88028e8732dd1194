' Stand-in for the FTP servers (ftp.updates.example, ftp.dealer-software.example, ftp.backup-server.example,
' ftp.vendor.example), not a real FTP server: the commands FtpWebRequest and WebClient send, in passive mode, over
' the folder root/ftp. Any user name and password are accepted. Listings are in the IIS (MS-DOS) line format.
Imports System.Globalization

Module Ftp
    Sub Serve(client As TcpClient)
        Dim s = client.GetStream()
        Dim current = "/"
        Dim passive As TcpListener = Nothing
        Reply(s, "220 FTP stand-in ready")
        Do
            Dim line = ReadLine(s)
            If line Is Nothing Then Exit Do
            Console.WriteLine("FTP " & line)
            Dim command = line.Split(" "c)(0).ToUpperInvariant()
            Dim name = If(line.Contains(" "), line.Substring(line.IndexOf(" "c) + 1), "")
            If name.StartsWith("-") Then name = ""
            Dim resolved = Resolve(current, If(command = "CDUP", "..", name))
            Dim target = Local(Path.Combine(Root, "ftp"), resolved)
            Select Case command
                Case "USER" : Reply(s, "331 Password required")
                Case "PASS" : Reply(s, "230 User logged in")
                Case "SYST" : Reply(s, "215 Windows_NT")
                Case "OPTS", "TYPE", "MODE", "STRU", "NOOP" : Reply(s, "200 Command okay")
                Case "PWD", "XPWD" : Reply(s, "257 """ & current & """ is current directory")
                Case "CWD", "CDUP"
                    If Directory.Exists(target) Then current = resolved : Reply(s, "250 CWD command successful") Else Reply(s, "550 The system cannot find the file specified.")
                Case "PASV", "EPSV"
                    passive = New TcpListener(IPAddress.Loopback, 0)
                    passive.Start()
                    Dim port = DirectCast(passive.LocalEndpoint, IPEndPoint).Port
                    Reply(s, If(command = "PASV", "227 Entering Passive Mode (127,0,0,1," & (port \ 256) & "," & (port Mod 256) & ")", "229 Entering Extended Passive Mode (|||" & port & "|)"))
                Case "SIZE"
                    If File.Exists(target) Then Reply(s, "213 " & New FileInfo(target).Length) Else Reply(s, "550 The system cannot find the file specified.")
                Case "MDTM"
                    If File.Exists(target) Then Reply(s, "213 " & File.GetLastWriteTimeUtc(target).ToString("yyyyMMddHHmmss")) Else Reply(s, "550 The system cannot find the file specified.")
                Case "MKD", "XMKD"
                    Directory.CreateDirectory(target)
                    Reply(s, "257 """ & resolved & """ directory created")
                Case "DELE"
                    If File.Exists(target) Then File.Delete(target) : Reply(s, "250 DELE command successful") Else Reply(s, "550 The system cannot find the file specified.")
                Case "RETR", "STOR", "LIST", "NLST"
                    Dim found = If(command = "RETR", File.Exists(target), If(command = "STOR", Directory.Exists(Path.GetDirectoryName(target)), File.Exists(target) OrElse Directory.Exists(target)))
                    If passive Is Nothing Then
                        Reply(s, "425 Use PASV first")
                    ElseIf Not found Then
                        Reply(s, "550 The system cannot find the file specified.")
                    Else
                        Reply(s, "150 Opening data connection")
                        Using data = passive.AcceptTcpClient(), d = data.GetStream()
                            If command = "RETR" Then
                                Using f = File.OpenRead(target) : f.CopyTo(d) : End Using
                            ElseIf command = "STOR" Then
                                Using f = File.Create(target) : d.CopyTo(f) : End Using
                            Else
                                Dim bytes = Encoding.UTF8.GetBytes(Listing(target, command = "LIST"))
                                d.Write(bytes, 0, bytes.Length)
                            End If
                        End Using
                        Reply(s, "226 Transfer complete")
                    End If
                    If passive IsNot Nothing Then passive.Stop()
                    passive = Nothing
                Case "QUIT"
                    Reply(s, "221 Goodbye")
                    Exit Do
                Case Else : Reply(s, "502 Command not implemented")
            End Select
        Loop
    End Sub

    ' The folder's entries (or the one file), each "MM-dd-yy  hh:mmtt" then "<DIR>" or the size, then the name, as IIS lists them.
    Function Listing(target As String, details As Boolean) As String
        Dim text As New StringBuilder
        For Each entry In If(Directory.Exists(target), Directory.GetFileSystemEntries(target), {target})
            If details Then
                text.Append(File.GetLastWriteTime(entry).ToString("MM-dd-yy  hh:mmtt", CultureInfo.InvariantCulture))
                text.Append(If(Directory.Exists(entry), "       <DIR>         ", New FileInfo(entry).Length.ToString().PadLeft(21)))
                text.Append(" ")
            End If
            text.Append(Path.GetFileName(entry) & vbCrLf)
        Next
        Return text.ToString()
    End Function
End Module
