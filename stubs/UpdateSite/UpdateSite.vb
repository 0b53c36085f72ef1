' Stand-in for the program's update site (http://updates.example/): serves the files of a folder
' by the request's path on 127.0.0.1. The program reaches it through the http_proxy setting.
' Usage: UpdateSite.exe FOLDER PORT
Imports System.IO, System.Net, System.Net.Sockets, System.Text

Public Module UpdateSite
    Sub Main(args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(1)))
        listener.Start()
        Serve(listener, args(0))
    End Sub

    Public Sub Serve(listener As TcpListener, folder As String)
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                ' A request through a proxy names the whole URL, a plain one only its path.
                Dim target = reader.ReadLine().Split(" "c)(1)
                Do While reader.ReadLine() <> ""
                Loop
                Dim filePath = Path.Combine(folder, New Uri(New Uri("http://localhost/"), target).AbsolutePath.TrimStart("/"c))
                Dim found = File.Exists(filePath)
                Dim body = If(found, File.ReadAllBytes(filePath), New Byte() {})
                Dim head = Encoding.ASCII.GetBytes(If(found, "HTTP/1.1 200 OK", "HTTP/1.1 404 Not Found") & vbCrLf &
                    "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub
End Module
