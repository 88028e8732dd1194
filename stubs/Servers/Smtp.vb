' Stand-in for the mail servers (smtp.gmail.com:587), not a real mail server: EHLO, STARTTLS with the stand-in
' certificate, AUTH LOGIN or PLAIN (any account is accepted), MAIL, RCPT and DATA. Nothing is passed on: each
' message is stored as it arrived in root/mail/<time>.eml, so a run can read what was sent.

Module Smtp
    Sub Serve(client As TcpClient)
        Dim s As Stream = client.GetStream()
        Reply(s, "220 SMTP stand-in ready")
        Do
            Dim line = ReadLine(s)
            If line Is Nothing Then Exit Do
            Dim words = line.Split(" "c)
            Console.WriteLine("SMTP " & If(TypeOf s Is Security.SslStream, "(TLS) ", "") & words(0))
            Select Case words(0).ToUpperInvariant()
                Case "EHLO" : Reply(s, "250-stand-in" & If(TypeOf s Is Security.SslStream, "", vbCrLf & "250-STARTTLS") & vbCrLf & "250 AUTH LOGIN PLAIN")
                Case "HELO", "MAIL", "RCPT", "RSET", "NOOP" : Reply(s, "250 OK")
                Case "STARTTLS"
                    Reply(s, "220 Ready to start TLS")
                    s = Tls(s)
                Case "AUTH"
                    If words(1).ToUpperInvariant() = "LOGIN" Then
                        If words.Length < 3 Then Reply(s, "334 VXNlcm5hbWU6") : ReadLine(s)
                        Reply(s, "334 UGFzc3dvcmQ6") : ReadLine(s)
                    ElseIf words.Length < 3 Then
                        Reply(s, "334 ") : ReadLine(s)
                    End If
                    Reply(s, "235 Authentication successful")
                Case "DATA"
                    Reply(s, "354 End data with <CR><LF>.<CR><LF>")
                    Dim message As New StringBuilder
                    Do
                        line = ReadLine(s)
                        If line Is Nothing OrElse line = "." Then Exit Do
                        message.Append(If(line.StartsWith("."), line.Substring(1), line) & vbCrLf)
                    Loop
                    Directory.CreateDirectory(Path.Combine(Root, "mail"))
                    File.WriteAllText(Path.Combine(Root, "mail", Now.ToString("yyyyMMdd-HHmmss-fff-") & Guid.NewGuid().ToString("N").Substring(0, 6) & ".eml"), message.ToString())
                    Reply(s, "250 Message stored")
                Case "QUIT"
                    Reply(s, "221 Bye")
                    Exit Do
                Case Else : Reply(s, "502 Command not implemented")
            End Select
        Loop
    End Sub
End Module
