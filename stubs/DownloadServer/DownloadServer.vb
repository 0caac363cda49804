' Stand-in for the download server: a proxy on 127.0.0.1 that answers each GET
' with the file under its working folder at the request's path, 404 where there is none.
Module DownloadServer

    Sub Main(args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream(), reader As New StreamReader(stream)
                Dim request = reader.ReadLine()
                Do While reader.ReadLine() <> ""
                Loop
                If request Is Nothing Then Continue Do
                Dim file = "." & New Uri(request.Split(" "c)(1)).AbsolutePath
                Dim found = IO.File.Exists(file)
                Dim body = If(found, IO.File.ReadAllBytes(file), Array.Empty(Of Byte)())
                stream.Write(Text.Encoding.ASCII.GetBytes($"HTTP/1.1 {If(found, "200 OK", "404 Not Found")}{vbCrLf}Content-Length: {body.Length}{vbCrLf}Connection: close{vbCrLf}{vbCrLf}"))
                stream.Write(body)
            End Using
        Loop
    End Sub

End Module
