' Stand-in for the exchange's web site, which can't be reached here: it listens on 127.0.0.1 at the
' port it is given and answers every request with the page file it is given. The program's address
' is fixed, so it is pointed here as a proxy: http_proxy=http://127.0.0.1:<port>.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module Program
    Public Sub Main(ByVal args() As String)
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: MarketSite <port> <page file>")
            Environment.Exit(2)
        End If
        Serve(CInt(args(0)), args(1))
    End Sub

    Public Sub Serve(ByVal port As Integer, ByVal pageFile As String)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("MarketSite: http://127.0.0.1:" & port & "/ serves " & pageFile)
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim line As String = reader.ReadLine()
                Console.WriteLine("MarketSite: " & line)
                While Not String.IsNullOrEmpty(line)
                    line = reader.ReadLine()
                End While
                Dim body() As Byte = File.ReadAllBytes(pageFile)
                Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf &
                    "Content-Type: text/html; charset=utf-8" & vbCrLf &
                    "Content-Length: " & body.Length & vbCrLf &
                    "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub
End Module
