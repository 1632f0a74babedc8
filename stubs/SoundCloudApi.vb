' Stand-in for SoundCloud's API, which can't be reached here: serves the tracks of a folder on 127.0.0.1.
' Usage: mono SoundCloudApi.exe PORT DIR, where DIR/{user}/{track}.mp3 answers for https://soundcloud.com/{user}/{track}.
Module SoundCloudApi
    Sub Main(args As String())
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Listening on http://127.0.0.1:" & args(0))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim request As HttpListenerRequest = context.Request
            Dim response As HttpListenerResponse = context.Response
            Dim resolve As Boolean = request.Url.LocalPath = "/resolve.json"
            Dim track As String = ""
            If resolve Then
                track = New Uri(request.QueryString("url")).LocalPath
            ElseIf request.Url.LocalPath.StartsWith("/stream/") Then
                track = request.Url.LocalPath.Substring("/stream".Length)
            End If
            Dim trackFile As String = args(1) & track & ".mp3"
            Dim body As Byte() = Nothing
            If track = "" OrElse Not File.Exists(trackFile) Then
                response.StatusCode = 404
            ElseIf resolve Then
                ' The title here is just the link's last path segment, and only title and
                ' stream_url are sent, whereas SoundCloud returns the track's own title among many
                ' more fields.
                Dim json As New Dictionary(Of String, String) From {
                    {"title", Path.GetFileName(track)},
                    {"stream_url", request.Url.GetLeftPart(UriPartial.Authority) & "/stream" & track}}
                body = Text.Encoding.UTF8.GetBytes(New JavaScriptSerializer().Serialize(json))
                response.ContentType = "application/json"
            Else
                body = File.ReadAllBytes(trackFile)
                response.ContentType = "audio/mpeg"
            End If
            If body IsNot Nothing Then
                response.ContentLength64 = body.Length
                response.OutputStream.Write(body, 0, body.Length)
            End If
            response.Close()
        Loop
    End Sub
End Module
