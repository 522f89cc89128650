' Stand-in for the update site that GarroTor's AutoUpdates reads, which can't be reached here.
' It serves the files of a folder on 127.0.0.1 as an HTTP proxy receives requests, the full
' address in the request line, so that GarroTor started with http_proxy pointing here keeps its
' own addresses. Usage: UpdateServer <port> [folder]; the folder is its own by default, holding
' storage/updates/garrotor.txt and the release notes of the version that it names.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module UpdateServer

    Sub Main(ByVal args() As String)
        Dim folder As String = If(args.Length > 1, args(1), AppDomain.CurrentDomain.BaseDirectory)
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("Serving " & folder & " at http://127.0.0.1:" & args(0) & "/")
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Answer(stream, folder)
            End Using
        Loop
    End Sub

    ''' <summary>
    ''' Reads one request and answers it with the file at its address's path, or 404.
    ''' </summary>
    Private Sub Answer(ByVal stream As NetworkStream, ByVal folder As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim requestLine() As String = If(reader.ReadLine(), "").Split(" "c)
        Do While Not String.IsNullOrEmpty(reader.ReadLine())
        Loop
        Dim file As String = Nothing
        Dim address As Uri = Nothing
        If requestLine.Length = 3 AndAlso Uri.TryCreate(requestLine(1), UriKind.Absolute, address) Then
            file = Path.Combine(folder, Uri.UnescapeDataString(address.AbsolutePath).TrimStart("/"c))
        End If
        Dim body() As Byte = If(file IsNot Nothing AndAlso IO.File.Exists(file), IO.File.ReadAllBytes(file), Nothing)
        Dim head As String = If(body Is Nothing, "HTTP/1.0 404 Not Found", "HTTP/1.0 200 OK") & vbCrLf &
            "Content-Length: " & If(body Is Nothing, 0, body.Length) & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
        Dim headBytes() As Byte = Encoding.ASCII.GetBytes(head)
        stream.Write(headBytes, 0, headBytes.Length)
        If body IsNot Nothing Then stream.Write(body, 0, body.Length)
    End Sub
End Module
