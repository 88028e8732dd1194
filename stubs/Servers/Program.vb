' Stand-in for the outside servers the three programs talk to, not the real services: FTP (port 21), HTTP (80),
' HTTPS (443), SMTP (587 and 25) on 127.0.0.1; the host names reach it through stubs/Servers/hosts in /etc/hosts.
' Arguments: the folder it works from (ftp/, http/, vehicles.tsv, addresses.tsv, mail/) and the certificate (.pfx)
' for HTTPS and STARTTLS, made by stubs/Servers/start.
Imports System.Net.Security
Imports System.Security.Authentication
Imports System.Security.Cryptography.X509Certificates

Module Program
    Public Root As String
    Public Certificate As X509Certificate2

    Sub Main(args As String())
        Root = Path.GetFullPath(args(0))
        Certificate = New X509Certificate2(args(1), "")
        Listen(21, AddressOf Ftp.Serve)
        Listen(80, Sub(c) Http.Serve(c.GetStream()))
        Listen(443, Sub(c) Http.Serve(Tls(c.GetStream())))
        Listen(587, AddressOf Smtp.Serve)
        Listen(25, AddressOf Smtp.Serve)
        Console.WriteLine("Serving " & Root)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ' Accepts connections on the port, each served on a thread of its own.
    Sub Listen(port As Integer, serve As Action(Of TcpClient))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim accept As New Thread(Sub()
                                     Do
                                         Dim t As New Thread(Sub(o)
                                                                 Using client = DirectCast(o, TcpClient)
                                                                     Try
                                                                         serve(client)
                                                                     Catch ex As Exception
                                                                         Console.WriteLine(port & ": " & ex.Message)
                                                                     End Try
                                                                 End Using
                                                             End Sub)
                                         t.Start(listener.AcceptTcpClient())
                                     Loop
                                 End Sub)
        accept.Start()
    End Sub

    Function Tls(s As Stream) As SslStream
        Dim ssl As New SslStream(s)
        ssl.AuthenticateAsServer(Certificate, False, SslProtocols.Tls Or SslProtocols.Tls11 Or SslProtocols.Tls12, False)
        Return ssl
    End Function

    ' One line (CR LF or LF) read byte by byte, so nothing after it is taken from the stream; Nothing at the end.
    Function ReadLine(s As Stream) As String
        Dim bytes As New List(Of Byte)
        Do
            Dim b = s.ReadByte()
            If b < 0 AndAlso bytes.Count = 0 Then Return Nothing
            If b < 0 OrElse b = 10 Then Exit Do
            bytes.Add(CByte(b))
        Loop
        Return Encoding.UTF8.GetString(bytes.ToArray()).TrimEnd(ControlChars.Cr)
    End Function

    Sub Reply(s As Stream, text As String)
        Dim bytes = Encoding.UTF8.GetBytes(text & vbCrLf)
        s.Write(bytes, 0, bytes.Length)
        s.Flush()
    End Sub

    ' A path against a current folder: "/a/b" with "." and ".." taken out.
    Function Resolve(current As String, name As String) As String
        Dim parts As New List(Of String)
        For Each p In (If(name.StartsWith("/"), "", current) & "/" & name).Split("/"c)
            If p = ".." Then
                If parts.Count > 0 Then parts.RemoveAt(parts.Count - 1)
            ElseIf p <> "" AndAlso p <> "." Then
                parts.Add(p)
            End If
        Next
        Return "/" & String.Join("/", parts)
    End Function

    ' The file or folder under the base folder for a resolved path; names match in any case, as on the Windows servers.
    Function Local(baseFolder As String, resolved As String) As String
        Dim result = baseFolder
        For Each name In resolved.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim found = If(Directory.Exists(result), Directory.GetFileSystemEntries(result).FirstOrDefault(Function(e) String.Equals(Path.GetFileName(e), name, StringComparison.OrdinalIgnoreCase)), Nothing)
            result = If(found, Path.Combine(result, name))
        Next
        Return result
    End Function
End Module
