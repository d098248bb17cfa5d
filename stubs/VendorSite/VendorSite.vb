' Stand-in for the vendor's web site (www.homesoftware.example), an ad service that can't be had
' here: a small HTTP server on 127.0.0.1 that serves the files of the folder "site" beside it.
' The program reaches it as its HTTP proxy (http_proxy=http://127.0.0.1:PORT), so a request line
' carries the whole address; the last part of its path names the file.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module VendorSite

    Sub Main(ByVal args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, If(args.Length > 0, CInt(args(0)), 8080))
        listener.Start()
        Console.WriteLine("Vendor site stand-in on http://" & listener.LocalEndpoint.ToString())
        Serve(listener, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "site"))
    End Sub

    ' Answers each connection in turn, until the listener stops.
    Public Sub Serve(ByVal listener As TcpListener, ByVal folder As String)
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Answer(stream, folder)
            End Using
        Loop
    End Sub

    Private Sub Answer(ByVal stream As NetworkStream, ByVal folder As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim requestLine As String = reader.ReadLine()
        Do While Not String.IsNullOrEmpty(reader.ReadLine())
        Loop
        Dim target As String = requestLine.Split(" "c)(1)
        If target.StartsWith("http", StringComparison.OrdinalIgnoreCase) Then target = New Uri(target).AbsolutePath
        Dim file As String = Path.Combine(folder, Path.GetFileName(Uri.UnescapeDataString(target.Split("?"c)(0))))

        Dim status As String = "200 OK"
        Dim body As Byte()
        If System.IO.File.Exists(file) Then
            body = System.IO.File.ReadAllBytes(file)
        Else
            status = "404 Not Found"
            body = Encoding.ASCII.GetBytes("Not found")
        End If
        Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: text/plain; charset=utf-8" & vbCrLf &
            "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub

End Module
