' Stand-in for the icon-search site that LorroRex's search tab asks, which can't be reached here.
' "IconSite <port> <folder>" serves the PNG icons of <folder> as a catalogue: the root answers a
' page, /search/<page>/?q=<term>&min=<min>&max=<max> answers one page of the icons whose names
' contain the term and whose width lies between min and max, in the markup LorroRex parses, and
' /icons/<name> answers the PNG itself. LorroRex reaches it through the http_proxy variable, so
' it takes requests for any host name; it runs until its process is ended.
Imports System.Text

Module Program

    Private Const PageSize As Integer = 42
    Private Const PngText As String = "Download this icon in PNG format for use in Linux, Mac or Photoshop."

    Private Folder As String

    Sub Main(args As String())
        Folder = args(1)
        ' Requests come through the proxy variable with the site's own host name, which a
        ' listener bound to a loopback address refuses: the prefix takes every host.
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Listening on port " & args(0) & ", icons from " & Folder)
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Answer(context)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is HttpListenerException
                Console.Error.WriteLine(ex.Message)
            End Try
        End While
    End Sub

    Private Sub Answer(context As HttpListenerContext)
        Dim request As HttpListenerRequest = context.Request
        Dim segments As String() = request.Url.AbsolutePath.Trim("/"c).Split("/"c)
        Dim body As Byte()
        Dim type As String = "text/html; charset=utf-8"
        If segments(0) = "icons" AndAlso segments.Length = 2 AndAlso File.Exists(Path.Combine(Folder, segments(1))) Then
            body = File.ReadAllBytes(Path.Combine(Folder, segments(1)))
            type = "image/png"
        ElseIf segments(0) = "search" AndAlso segments.Length = 2 Then
            body = Encoding.UTF8.GetBytes(SearchPage(request, CInt(segments(1))))
        ElseIf segments(0) = "" Then
            body = Encoding.UTF8.GetBytes("<html><body><h1>Icons</h1><form action='/search/0/'><input name='q'/></form></body></html>")
        Else
            context.Response.StatusCode = 404
            body = Encoding.UTF8.GetBytes("<html><body>Not found</body></html>")
        End If
        context.Response.ContentType = type
        context.Response.ContentLength64 = body.Length
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.Close()
    End Sub

    Private Function SearchPage(request As HttpListenerRequest, page As Integer) As String
        Dim term As String = If(request.QueryString("q"), "")
        Dim min As Integer = CInt(If(request.QueryString("min"), "0"))
        Dim max As Integer = CInt(If(request.QueryString("max"), Integer.MaxValue.ToString()))
        Dim icons As List(Of String) = (From file In Directory.GetFiles(Folder, "*.png")
                                        Let name = Path.GetFileName(file), width = PngWidth(file)
                                        Where name.IndexOf(term, StringComparison.OrdinalIgnoreCase) >= 0 AndAlso width >= min AndAlso width <= max
                                        Order By name
                                        Select name).Skip(page * PageSize).Take(PageSize).ToList()
        Dim html As New StringBuilder("<html><body>")
        If icons.Count = 0 Then
            html.Append("<p>Your search - " & WebUtility.HtmlEncode(term) & " - did not match any icons.</p>")
        End If
        For Each name As String In icons
            Dim link As String = "http://" & request.UserHostName & "/icons/" & Uri.EscapeDataString(name)
            html.Append("<div class='downloadlinks'><img src='" & link & "' alt='" & WebUtility.HtmlEncode(name) & "'/>")
            html.Append("<a href='" & link & "' title='" & PngText & "'>PNG</a></div>")
        Next
        Return html.Append("</body></html>").ToString()
    End Function

    ''' <summary>The width in a PNG's IHDR chunk, a big-endian integer at byte 16.</summary>
    Private Function PngWidth(fileName As String) As Integer
        Dim header(23) As Byte
        Using stream As FileStream = File.OpenRead(fileName)
            stream.Read(header, 0, header.Length)
        End Using
        Return CInt(header(16)) << 24 Or CInt(header(17)) << 16 Or CInt(header(18)) << 8 Or header(19)
    End Function

End Module
