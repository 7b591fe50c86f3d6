' Stand-in for the online dictionary site, which can't be had here: a small HTTP server on 127.0.0.1
' (port from its argument) that answers GET cgi-bin/info.cgi?word=... from words.tsv beside it.
' The program reaches it as a proxy, through http_proxy=http://127.0.0.1:PORT.
Module Server
    Sub Main(args As String())
        Dim words As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each line In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "words.tsv"))
            Dim parts = line.Split(ControlChars.Tab)
            If parts.Length = 2 Then words(parts(0)) = parts(1)
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New StreamReader(stream)
                Dim request = If(reader.ReadLine(), "").Split(" "c)
                Do While reader.ReadLine() <> ""
                Loop
                ' The target is a path, or an absolute URI when the client sends it to a proxy.
                Dim target = If(request.Length > 1 AndAlso request(0) = "GET", New Uri(New Uri("http://localhost/"), request(1)), Nothing)
                Dim status = "404 Not Found", page = "<html><body>Not found</body></html>"
                If target IsNot Nothing AndAlso target.AbsolutePath = "/cgi-bin/info.cgi" Then
                    Dim word = ""
                    For Each pair In target.Query.TrimStart("?"c).Split("&"c)
                        If pair.StartsWith("word=") Then word = Uri.UnescapeDataString(pair.Substring(5))
                    Next
                    Dim entry As String = Nothing
                    status = "200 OK"
                    page = If(words.TryGetValue(word, entry),
                        "<html><body><h1>" & WebUtility.HtmlEncode(word) & "</h1>" & vbLf & "<p>" & WebUtility.HtmlEncode(entry) & "</p></body></html>",
                        "<html><body><p>No entry for """ & WebUtility.HtmlEncode(word) & """.</p></body></html>")
                End If
                Dim body = Text.Encoding.UTF8.GetBytes(page)
                Dim head = Text.Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf &
                    "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub
End Module
