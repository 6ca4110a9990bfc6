' STAND-IN: the vendor's web server that the update check (VersionCheckButton) asks for its release
' notes. An HTTP server on 127.0.0.1 that answers any GET, whatever the host or path asked for, with
' the text file named on its command line, read afresh for each request. The program reaches it as
' its proxy: run the program with http_proxy=http://127.0.0.1:PORT.
' Usage: mono ReleaseNotes.exe NOTESFILE [PORT]   (no PORT: a free one; the first line printed names it)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module ReleaseNotes

    Function Main(ByVal args As String()) As Integer
        If args.Length < 1 OrElse Not File.Exists(args(0)) Then
            Console.Error.WriteLine("usage: ReleaseNotes NOTESFILE [PORT]")
            Return 2
        End If
        Dim Listener As New TcpListener(IPAddress.Loopback, If(args.Length > 1, CInt(args(1)), 0))
        Listener.Start()
        Console.WriteLine("serving " & Path.GetFullPath(args(0)) & " on " & Listener.LocalEndpoint.ToString())
        Do
            Using Client As TcpClient = Listener.AcceptTcpClient(), Stream As NetworkStream = Client.GetStream()
                Dim Reader As New StreamReader(Stream, Encoding.ASCII)
                Dim RequestLine As String = Reader.ReadLine()
                ' The headers end at the first empty line.
                Dim Header As String = RequestLine
                While Not String.IsNullOrEmpty(Header)
                    Header = Reader.ReadLine()
                End While
                Dim Status As String = "405 Method Not Allowed"
                Dim Body As Byte() = {}
                If RequestLine IsNot Nothing AndAlso RequestLine.StartsWith("GET ") Then
                    Status = "200 OK"
                    Body = File.ReadAllBytes(args(0))
                End If
                Console.WriteLine(RequestLine & " -> " & Status)
                Dim Head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 " & Status & vbCrLf & "Content-Type: text/plain" & vbCrLf &
                    "Content-Length: " & Body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                Stream.Write(Head, 0, Head.Length)
                Stream.Write(Body, 0, Body.Length)
            End Using
        Loop
    End Function

End Module
