' Stand-in for the web servers, not the real services: files from root/http (www.updates.example,
' www.dealer-software.example); the SOAP time service www.activationservice.example/mtaactivation/createactivation.asmx
' (GetServerTime answers this machine's time; every other operation, activation included, is refused with a fault);
' the vehicle look-up jarvis.prod.cdlcloud.co.uk/jarvis-webapp/search?vrm= answered from root/vehicles.tsv and the
' postcode look-up api.getAddress.io/v2/uk/<postcode> answered from root/addresses.tsv (404 for one not there).
Imports System.Web.Script.Serialization
Imports System.Xml

Module Http
    Sub Serve(s As Stream)
        Dim request = ReadLine(s)
        If request Is Nothing Then Return
        Console.WriteLine("HTTP " & request)
        Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Do
            Dim header = ReadLine(s)
            If String.IsNullOrEmpty(header) Then Exit Do
            headers(header.Substring(0, header.IndexOf(":"c))) = header.Substring(header.IndexOf(":"c) + 1).Trim()
        Loop
        Dim target = request.Split(" "c)(1)
        Dim query = If(target.Contains("?"), target.Substring(target.IndexOf("?"c) + 1), "")
        Dim urlPath = Resolve("/", Uri.UnescapeDataString(target.Split("?"c)(0)))
        If request.StartsWith("POST ") AndAlso urlPath.EndsWith(".asmx", StringComparison.OrdinalIgnoreCase) Then
            If headers.ContainsKey("Expect") Then Reply(s, "HTTP/1.1 100 Continue" & vbCrLf)
            Dim body(CInt(headers("Content-Length")) - 1) As Byte
            Dim count = 0
            Do While count < body.Length
                count += s.Read(body, count, body.Length - count)
            Loop
            Soap(s, XDocument.Parse(Encoding.UTF8.GetString(body)))
        ElseIf urlPath.Equals("/jarvis-webapp/search", StringComparison.OrdinalIgnoreCase) Then
            Json(s, Vehicle(Uri.UnescapeDataString(query.Split("&"c).First(Function(p) p.StartsWith("vrm=")).Substring(4))))
        ElseIf urlPath.StartsWith("/v2/uk/", StringComparison.OrdinalIgnoreCase) Then
            Json(s, Addresses(urlPath.Substring(7)))
        Else
            Dim file = Local(Path.Combine(Root, "http"), urlPath)
            If IO.File.Exists(file) Then Send(s, "200 OK", "application/octet-stream", IO.File.ReadAllBytes(file)) Else Send(s, "404 Not Found", "text/plain", Encoding.UTF8.GetBytes("Not Found"))
        End If
    End Sub

    Sub Send(s As Stream, status As String, type As String, body As Byte())
        Dim head = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: " & type & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        s.Write(head, 0, head.Length)
        s.Write(body, 0, body.Length)
        s.Flush()
    End Sub

    Sub Json(s As Stream, answer As Object)
        If answer Is Nothing Then
            Send(s, "404 Not Found", "application/json", Encoding.UTF8.GetBytes("{""Message"":""Not found""}"))
        Else
            Send(s, "200 OK", "application/json; charset=utf-8", Encoding.UTF8.GetBytes(New JavaScriptSerializer().Serialize(answer)))
        End If
    End Sub

    ' The rows of a tab-separated file in the root (its first line names the columns) whose first column is the key, compared without spaces and case.
    Function Rows(fileName As String, key As String) As List(Of String())
        Dim plain = Function(text As String) text.Replace(" ", "").ToUpperInvariant()
        Return IO.File.ReadAllLines(Path.Combine(Root, fileName)).Skip(1).Select(Function(l) l.Split(ControlChars.Tab)).Where(Function(r) plain(r(0)) = plain(key)).ToList()
    End Function

    ' {"result":{"dvla":{"vehicle":{...},"keeper":{...}},"mvris":{...}}} from the vehicle's row: each column's dotted name
    ' (e.g. result.dvla.vehicle.make) is its place in the answer, its cell the text value.
    Function Vehicle(registration As String) As Object
        Dim names = IO.File.ReadLines(Path.Combine(Root, "vehicles.tsv")).First().Split(ControlChars.Tab)
        Dim row = Rows("vehicles.tsv", registration).FirstOrDefault()
        If row Is Nothing Then Return Nothing
        Dim answer As New Dictionary(Of String, Object)
        For i = 1 To names.Length - 1
            Dim node = answer
            Dim parts = names(i).Split("."c)
            For Each part In parts.Take(parts.Length - 1)
                If Not node.ContainsKey(part) Then node(part) = New Dictionary(Of String, Object)
                node = DirectCast(node(part), Dictionary(Of String, Object))
            Next
            node(parts.Last()) = row(i)
        Next
        Return answer
    End Function

    ' {"Latitude":n,"Longitude":n,"Addresses":["line1,line2,line3,line4,locality,town,county", ...]} from the postcode's rows.
    Function Addresses(postcode As String) As Object
        Dim found = Rows("addresses.tsv", postcode)
        If found.Count = 0 Then Return Nothing
        Return New Dictionary(Of String, Object) From {{"Latitude", Val(found(0)(1))}, {"Longitude", Val(found(0)(2))}, {"Addresses", found.Select(Function(r) r(3)).ToArray()}}
    End Function

    ' A SOAP 1.1 answer in the request's namespace: <GetServerTimeResponse><GetServerTimeResult>now</...>, or a fault.
    Sub Soap(s As Stream, request As XDocument)
        Dim envelope = request.Root.Name.Namespace
        Dim operation = request.Root.Element(envelope + "Body").Elements().First()
        Dim ns = operation.Name.Namespace
        Dim content As XElement
        If operation.Name.LocalName = "GetServerTime" Then
            content = New XElement(ns + "GetServerTimeResponse", New XElement(ns + "GetServerTimeResult", XmlConvert.ToString(Now, XmlDateTimeSerializationMode.Local)))
        Else
            content = New XElement(envelope + "Fault", New XElement("faultcode", "soap:Server"), New XElement("faultstring", "Refused: this service answers only GetServerTime."))
        End If
        Dim answer = New XElement(envelope + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", envelope.NamespaceName), New XElement(envelope + "Body", content))
        Send(s, If(content.Name.LocalName = "Fault", "500 Internal Server Error", "200 OK"), "text/xml; charset=utf-8", Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & answer.ToString(SaveOptions.DisableFormatting)))
    End Sub
End Module
