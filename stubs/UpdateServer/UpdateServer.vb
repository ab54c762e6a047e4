' Stand-in for the update server at update.example, which can't be had here. It listens on
' 127.0.0.1 at the port it is given; the program reaches it as its HTTP proxy, so a request line
' holds the absolute URL. A POST for /web_ip.php gets one line of text, the address that the
' request came from; any other request gets 404.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Public Module UpdateServer

    Sub Main(ByVal args() As String)
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Do
            Answer(listener.AcceptTcpClient())
        Loop
    End Sub

    ''' <summary>Reads one request from the client, answers it and closes the connection.</summary>
    Public Sub Answer(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream)
            Dim requestLine() As String = reader.ReadLine().Split(" "c)
            ' The headers are passed over; the program's POST has no body.
            Do While reader.ReadLine() <> ""
            Loop
            Dim target As New Uri(New Uri("http://update.example"), requestLine(1))
            Dim found As Boolean = requestLine(0) = "POST" AndAlso target.AbsolutePath = "/web_ip.php"
            Dim body As String = "Not Found"
            If found Then body = CType(client.Client.RemoteEndPoint, IPEndPoint).Address.ToString()
            Dim writer As New StreamWriter(stream)
            writer.Write("HTTP/1.1 " & If(found, "200 OK", "404 Not Found") & vbCrLf &
                         "Content-Type: text/plain" & vbCrLf &
                         "Content-Length: " & body.Length & vbCrLf &
                         "Connection: close" & vbCrLf & vbCrLf & body)
            writer.Flush()
        End Using
    End Sub

End Module
