' Stand-in for the package download server, which can't be had here. It takes the requests that a
' proxy gets (the absolute form that http_proxy makes WebClient send) and serves the file that the
' URL's path names under a folder: 200 with Content-Length, or 404.
' Usage: DownloadServer.exe <folder> <port, 0 for a free one> [bytes per second]; prints its port.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Module DownloadServer

    Sub Main(args As String())
        Dim listener As TcpListener = Start(args(0), CInt(args(1)), If(args.Length > 2, CInt(args(2)), 0))
        Console.WriteLine(CType(listener.LocalEndpoint, IPEndPoint).Port)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Listens on loopback, serving each connection on its own thread, until stopped.</summary>
    Public Function Start(folder As String, port As Integer, bytesPerSecond As Integer) As TcpListener
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim accepting As New Thread(
            Sub()
                Try
                    Do
                        Dim client As TcpClient = listener.AcceptTcpClient()
                        Call New Thread(Sub() Serve(client, folder, bytesPerSecond)) With {.IsBackground = True}.Start()
                    Loop
                Catch ex As SocketException
                    ' The listener was stopped.
                End Try
            End Sub) With {.IsBackground = True}
        accepting.Start()
        Return listener
    End Function

    Private Sub Serve(client As TcpClient, folder As String, bytesPerSecond As Integer)
        Try
            Using stream As NetworkStream = client.GetStream(), reader As New StreamReader(stream)
                Dim target As String = reader.ReadLine().Split(" "c)(1)
                Do Until String.IsNullOrEmpty(reader.ReadLine())
                Loop
                Dim file As String = Path.Combine(folder, Uri.UnescapeDataString(New Uri(target).AbsolutePath).TrimStart("/"c))
                If Not IO.File.Exists(file) Then
                    WriteHeader(stream, "404 Not Found", 0)
                    Return
                End If

                Dim data As Byte() = IO.File.ReadAllBytes(file)
                WriteHeader(stream, "200 OK", data.Length)
                ' A tenth of the rate every 100 ms, or all at once.
                Dim chunk As Integer = If(bytesPerSecond > 0, Math.Max(1, bytesPerSecond \ 10), Math.Max(1, data.Length))
                For offset As Integer = 0 To data.Length - 1 Step chunk
                    stream.Write(data, offset, Math.Min(chunk, data.Length - offset))
                    If bytesPerSecond > 0 Then Thread.Sleep(100)
                Next
            End Using
        Catch ex As IOException
            ' The client went away, e.g. a cancelled download.
        Finally
            client.Close()
        End Try
    End Sub

    Private Sub WriteHeader(stream As Stream, status As String, length As Integer)
        Dim header As Byte() = Encoding.ASCII.GetBytes($"HTTP/1.1 {status}{vbCrLf}Content-Length: {length}{vbCrLf}Connection: close{vbCrLf}{vbCrLf}")
        stream.Write(header, 0, header.Length)
    End Sub

End Module
