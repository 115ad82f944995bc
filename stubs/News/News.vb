Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
''' <summary>
''' Stand-in for the suite's news and update site (news.example), which is not to be had here.
''' A small HTTP server on 127.0.0.1 that the programs reach as their proxy (http_proxy):
''' http://news.example/X is answered with the file data/X, less its leading '#' lines (the notes
''' on each file's format). Usage: News.exe [port, default 3128] [data folder, default ../../data].
''' </summary>
Module News
    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 3128)
        Dim data As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "data"))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("news stand-in on 127.0.0.1:" & port & ", data " & Path.GetFullPath(data))
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim request As String = reader.ReadLine()
                If request Is Nothing Then Continue Do
                Dim target As String = request.Split(" "c)(1)
                Do While reader.ReadLine() <> ""
                Loop
                If target.StartsWith("http://") Then target = New Uri(target).AbsolutePath
                Dim file As String = Path.Combine(data, Uri.UnescapeDataString(target).TrimStart("/"c))
                Dim status As String = "404 Not Found"
                Dim body As Byte() = {}
                If IO.File.Exists(file) Then
                    status = "200 OK"
                    body = Encoding.UTF8.GetBytes(String.Join(vbLf, IO.File.ReadAllLines(file).SkipWhile(Function(l) l.StartsWith("#"))) & vbLf)
                End If
                Console.WriteLine("GET " & target & " " & status)
                Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: text/plain; charset=utf-8" & vbCrLf &
                                                             "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub
End Module
