''' <summary>
''' Stand-in for the vendor's portal (www.vendor-portal.example): a small HTTP server on 127.0.0.1
''' that the program reaches as its http_proxy. A GET is answered with the file under Folder (stubs/)
''' at the requested URL's path, such as latestupdate/SGVersion.txt, or with 404.
''' Run: mono Portal.exe FOLDER PORT
''' </summary>
Public Class Portal

    Private ReadOnly Folder As String
    Private ReadOnly Listener As TcpListener

    Public Sub New(ByVal folder As String, ByVal port As Integer)
        Me.Folder = folder
        Listener = New TcpListener(IPAddress.Loopback, port)
        Listener.Start()
        Dim server As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        server.Start()
    End Sub

    Public Sub [Stop]()
        Listener.Stop()
    End Sub

    Private Sub Serve()
        Try
            While True
                Using client As TcpClient = Listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream, Encoding.ASCII)
                    Dim request() As String = (reader.ReadLine() & "").Split(" "c)
                    While reader.ReadLine() <> ""
                    End While
                    Dim status As String = "404 Not Found"
                    Dim body() As Byte = {}
                    If request.Length = 3 Then
                        Dim path As String = Uri.UnescapeDataString(New Uri(New Uri("http://localhost/"), request(1)).AbsolutePath)
                        Dim file As String = IO.Path.Combine(Folder, path.TrimStart("/"c))
                        If IO.File.Exists(file) Then
                            status = "200 OK"
                            body = IO.File.ReadAllBytes(file)
                        End If
                    End If
                    Dim header() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf &
                                                                "Connection: close" & vbCrLf & vbCrLf)
                    stream.Write(header, 0, header.Length)
                    stream.Write(body, 0, body.Length)
                End Using
            End While
        Catch ex As SocketException
            ' Stop closed the listener.
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Public Shared Sub Main(ByVal args() As String)
        Dim server As New Portal(args(0), CInt(args(1)))
        Console.WriteLine("Vendor portal stand-in on 127.0.0.1:" & args(1) & ", serving " & args(0))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Class
